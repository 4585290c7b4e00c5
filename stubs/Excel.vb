' Stand-in for the Microsoft Excel interop assembly (Microsoft.Office.Interop.Excel) and for
' Microsoft.Office.Core (office.dll), which two Simusat files import. Only the members that
' frmReportAtt.vb and frmReportPwr.vb call. No Excel is started: the sheets keep the cell values
' they are given, and Workbook.SaveAs writes them to the chosen file as tab-separated text.
' Formatting (colours, alignment, number formats, AutoFit) is accepted and kept but not saved.

Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Core

    ''' <summary>Office tri-state value; present so that the namespace exists.</summary>
    Public Enum MsoTriState
        msoFalse = 0
        msoTrue = -1
    End Enum

End Namespace

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlCenter = -4108
    End Enum

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    ''' <summary>The Excel application.</summary>
    Public Interface Application
        ReadOnly Property Workbooks As Workbooks
        Sub Quit()
    End Interface

    ''' <summary>Creatable Excel application; it only holds workbooks in memory.</summary>
    Public Class ApplicationClass
        Implements Application

        Private ReadOnly m_workbooks As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks Implements Application.Workbooks
            Get
                Return m_workbooks
            End Get
        End Property

        ''' <summary>Nothing to close.</summary>
        Public Sub Quit() Implements Application.Quit
        End Sub

    End Class

    Public Class Workbooks

        Private ReadOnly m_items As New List(Of Workbook)

        ''' <summary>A new workbook with one empty sheet, "Sheet1".</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book As New Workbook()
            m_items.Add(book)
            Return book
        End Function

    End Class

    Public Class Workbook

        Private ReadOnly m_sheets As New Sheets()

        Public Sub New()
            m_sheets.Add()
        End Sub

        Public ReadOnly Property Sheets As Sheets
            Get
                Return m_sheets
            End Get
        End Property

        ''' <summary>
        ''' Writes every sheet holding values to <paramref name="Filename"/> as tab-separated text:
        ''' one line per row from row 1 to the last used row, one field per column from column 1 to
        ''' the last used column of that sheet. Sheets follow each other in sheet order, separated
        ''' by an empty line. Numbers are written with the invariant culture, dates as
        ''' yyyy-MM-dd HH:mm:ss. The other parameters are accepted and ignored.
        ''' </summary>
        Public Sub SaveAs(Optional Filename As Object = Nothing,
                          Optional FileFormat As Object = Nothing,
                          Optional Password As Object = Nothing,
                          Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing,
                          Optional CreateBackup As Object = Nothing,
                          Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange,
                          Optional ConflictResolution As Object = Nothing,
                          Optional AddToMru As Object = Nothing,
                          Optional TextCodepage As Object = Nothing,
                          Optional TextVisualLayout As Object = Nothing,
                          Optional Local As Object = Nothing)
            Dim path As String = Convert.ToString(Filename, CultureInfo.InvariantCulture)
            If String.IsNullOrEmpty(path) Then
                Throw New ArgumentException("SaveAs needs a file name.", NameOf(Filename))
            End If

            Dim text As New StringBuilder()
            Dim first As Boolean = True
            For i As Integer = 0 To m_sheets.Count - 1
                Dim sheet As Worksheet = m_sheets.Item(i)
                If sheet.IsEmpty Then Continue For
                If Not first Then text.Append(vbCrLf)
                sheet.WriteText(text)
                first = False
            Next
            File.WriteAllText(path, text.ToString(), New UTF8Encoding(False))
        End Sub

    End Class

    Public Class Sheets

        Private ReadOnly m_items As New List(Of Worksheet)

        Friend ReadOnly Property Count As Integer
            Get
                Return m_items.Count
            End Get
        End Property

        Friend ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return m_items(index)
            End Get
        End Property

        ''' <summary>
        ''' Adds <paramref name="Count"/> new sheets (default 1) in front of the first sheet, or
        ''' before / after the given sheet, and returns the last one added (a Worksheet).
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            Dim n As Integer = If(Count Is Nothing, 1, Convert.ToInt32(Count, CultureInfo.InvariantCulture))
            Dim position As Integer = 0
            If TypeOf Before Is Worksheet Then
                position = Math.Max(m_items.IndexOf(DirectCast(Before, Worksheet)), 0)
            ElseIf TypeOf After Is Worksheet Then
                position = m_items.IndexOf(DirectCast(After, Worksheet)) + 1
            End If

            Dim sheet As Worksheet = Nothing
            For i As Integer = 1 To Math.Max(n, 1)
                sheet = New Worksheet()
                sheet.Name = "Sheet" & (m_items.Count + 1).ToString(CultureInfo.InvariantCulture)
                m_items.Insert(position, sheet)
                position += 1
            Next
            Return sheet
        End Function

    End Class

    Public Class Worksheet

        ' Cell values by row, then by column (both 1-based).
        Private ReadOnly m_rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))

        Public Property Name As String = ""

        ''' <summary>All cells of the sheet; index it with (row, column).</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Excel.Range.MaxRows, Excel.Range.MaxColumns)
            End Get
        End Property

        ''' <summary>The rectangle spanning the cells <paramref name="Cell1"/> and <paramref name="Cell2"/>.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a As Range = TryCast(Cell1, Range)
                If a Is Nothing Then Throw New ArgumentException("Cell1 must be a Range.", NameOf(Cell1))
                Dim b As Range = If(Cell2 Is Nothing, a, TryCast(Cell2, Range))
                If b Is Nothing Then Throw New ArgumentException("Cell2 must be a Range.", NameOf(Cell2))
                Return New Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Column1, b.Column1),
                                 Math.Max(a.Row2, b.Row2), Math.Max(a.Column2, b.Column2))
            End Get
        End Property

        Friend Function GetValue(row As Integer, column As Integer) As Object
            Dim cols As SortedDictionary(Of Integer, Object) = Nothing
            Dim value As Object = Nothing
            If m_rows.TryGetValue(row, cols) AndAlso cols.TryGetValue(column, value) Then Return value
            Return Nothing
        End Function

        Friend Sub SetValue(row As Integer, column As Integer, value As Object)
            Dim cols As SortedDictionary(Of Integer, Object) = Nothing
            If Not m_rows.TryGetValue(row, cols) Then
                cols = New SortedDictionary(Of Integer, Object)
                m_rows.Add(row, cols)
            End If
            cols(column) = value
        End Sub

        Friend ReadOnly Property IsEmpty As Boolean
            Get
                Return m_rows.Count = 0
            End Get
        End Property

        Friend Sub WriteText(text As StringBuilder)
            Dim lastRow As Integer = 0
            Dim lastColumn As Integer = 0
            For Each row As KeyValuePair(Of Integer, SortedDictionary(Of Integer, Object)) In m_rows
                lastRow = Math.Max(lastRow, row.Key)
                For Each column As Integer In row.Value.Keys
                    lastColumn = Math.Max(lastColumn, column)
                Next
            Next
            For r As Integer = 1 To lastRow
                For c As Integer = 1 To lastColumn
                    If c > 1 Then text.Append(vbTab)
                    text.Append(FormatValue(GetValue(r, c)))
                Next
                text.Append(vbCrLf)
            Next
        End Sub

        Private Shared Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            Dim s As String
            If TypeOf value Is Date Then
                s = DirectCast(value, Date).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            Else
                s = Convert.ToString(value, CultureInfo.InvariantCulture)
            End If
            Return s.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

    End Class

    ''' <summary>A rectangle of cells (1-based rows and columns, both ends included).</summary>
    Public Class Range

        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Private ReadOnly m_sheet As Worksheet
        Friend ReadOnly Row1 As Integer
        Friend ReadOnly Column1 As Integer
        Friend ReadOnly Row2 As Integer
        Friend ReadOnly Column2 As Integer
        Private ReadOnly m_interior As New Interior()

        Friend Sub New(sheet As Worksheet, row1 As Integer, column1 As Integer, row2 As Integer, column2 As Integer)
            m_sheet = sheet
            Me.Row1 = row1
            Me.Column1 = column1
            Me.Row2 = row2
            Me.Column2 = column2
        End Sub

        ''' <summary>
        ''' Get: the cell at (RowIndex, ColumnIndex) relative to this range, as a Range.
        ''' Set: stores the value in that cell (a Range value gives its first cell's value).
        ''' With RowIndex only, cells are counted row by row across the range.
        ''' </summary>
        Default Public Property _Default(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim r, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Return New Range(m_sheet, r, c, r, c)
            End Get
            Set(value As Object)
                Dim r, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Dim source As Range = TryCast(value, Range)
                If source IsNot Nothing Then value = source.m_sheet.GetValue(source.Row1, source.Column1)
                m_sheet.SetValue(r, c, value)
            End Set
        End Property

        Private Sub Locate(rowIndex As Object, columnIndex As Object, ByRef row As Integer, ByRef column As Integer)
            Dim ri As Integer = Convert.ToInt32(rowIndex, CultureInfo.InvariantCulture)
            If columnIndex Is Nothing Then
                Dim width As Integer = Column2 - Column1 + 1
                row = Row1 + (ri - 1) \ width
                column = Column1 + (ri - 1) Mod width
            Else
                row = Row1 + ri - 1
                column = Column1 + Convert.ToInt32(columnIndex, CultureInfo.InvariantCulture) - 1
            End If
            If row < 1 OrElse column < 1 OrElse row > MaxRows OrElse column > MaxColumns Then
                Throw New ArgumentOutOfRangeException(NameOf(rowIndex), "Cell outside the sheet.")
            End If
        End Sub

        ''' <summary>The whole columns this range covers.</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(m_sheet, 1, Column1, MaxRows, Column2)
            End Get
        End Property

        ''' <summary>Nothing to fit in a text file.</summary>
        Public Function AutoFit() As Object
            Return True
        End Function

        Public ReadOnly Property Interior As Interior
            Get
                Return m_interior
            End Get
        End Property

        Public Property HorizontalAlignment As Object
        Public Property NumberFormat As Object

    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

End Namespace
