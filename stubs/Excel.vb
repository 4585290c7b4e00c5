' Stand-in for the Microsoft Excel interop assembly (Microsoft.Office.Interop.Excel) and for
' Microsoft.Office.Core (office.dll), which two Simusat files import. Only the members that
' frmReportAtt.vb and frmReportPwr.vb call. No Excel is started: the sheets keep the cell values
' they are given, and Workbook.SaveAs writes them to the chosen file as tab-separated text.
' Formatting (colours, alignment, number formats, AutoFit) is accepted and kept but not saved.

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Core

    ''' <summary>Office tri-state value; present so that the namespace exists.</summary>
    Public Enum MsoTriState
        msoFalse = 0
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
    End Enum

    ''' <summary>The Excel application.</summary>
    Public Interface Application
        ReadOnly Property Workbooks As Workbooks
        Property DisplayAlerts As Boolean
        Sub Quit()
    End Interface

    ''' <summary>Creatable Excel application; no Excel is started.</summary>
    Public Class ApplicationClass
        Implements Application

        Private ReadOnly m_workbooks As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks Implements Application.Workbooks
            Get
                Return m_workbooks
            End Get
        End Property

        ''' <summary>No Excel asks anything; kept only.</summary>
        Public Property DisplayAlerts As Boolean Implements Application.DisplayAlerts

        ''' <summary>Nothing to close.</summary>
        Public Sub Quit() Implements Application.Quit
        End Sub

    End Class

    Public Class Workbooks

        ''' <summary>A new workbook with no sheets.</summary>
        Public Function Add() As Workbook
            Return New Workbook()
        End Function

    End Class

    Public Class Workbook

        Private ReadOnly m_sheets As New Sheets()

        Public ReadOnly Property Sheets As Sheets
            Get
                Return m_sheets
            End Get
        End Property

        ''' <summary>
        ''' Writes every sheet holding values to <paramref name="Filename"/> as tab-separated text:
        ''' one line per row from row 1 to the last used row, one field per column from column 1 to
        ''' the last used column of that sheet. Sheets follow each other in sheet order, separated
        ''' by an empty line. Numbers are written with the invariant culture. AccessMode is ignored.
        ''' </summary>
        Public Sub SaveAs(Filename As Object, Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange)
            Dim text As New StringBuilder()
            Dim first As Boolean = True
            For i As Integer = 0 To m_sheets.Count - 1
                Dim sheet As Worksheet = m_sheets.Item(i)
                If sheet.IsEmpty Then Continue For
                If Not first Then text.Append(vbCrLf)
                sheet.WriteText(text)
                first = False
            Next
            File.WriteAllText(Filename, text.ToString(), New UTF8Encoding(False))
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
        ''' Adds <paramref name="Count"/> new sheets in front of the first sheet and returns the last
        ''' one added (a Worksheet). Before and After are ignored.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing) As Object
            Dim sheet As Worksheet = Nothing
            For i As Integer = 0 To CInt(Count) - 1
                sheet = New Worksheet()
                m_items.Insert(i, sheet)
            Next
            Return sheet
        End Function

    End Class

    Public Class Worksheet

        ' Cell values by row, then by column (both 1-based).
        Private ReadOnly m_rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))

        Public Property Name As String

        ''' <summary>All cells of the sheet; index it with (row, column).</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        ''' <summary>The rectangle spanning the cells <paramref name="Cell1"/> and <paramref name="Cell2"/>.</summary>
        Public ReadOnly Property Range(Cell1 As Range, Cell2 As Range) As Range
            Get
                Return New Range(Me, Math.Min(Cell1.Row1, Cell2.Row1), Math.Min(Cell1.Column1, Cell2.Column1))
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
            Return Convert.ToString(value, CultureInfo.InvariantCulture).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

    End Class

    ''' <summary>
    ''' A cell or a rectangle of cells, known by its first cell (1-based row and column): the
    ''' formatting set on a range is not saved, so its far corner is not kept.
    ''' </summary>
    Public Class Range

        Private ReadOnly m_sheet As Worksheet
        Friend ReadOnly Row1 As Integer
        Friend ReadOnly Column1 As Integer
        Private ReadOnly m_interior As New Interior()

        Friend Sub New(sheet As Worksheet, row1 As Integer, column1 As Integer)
            m_sheet = sheet
            Me.Row1 = row1
            Me.Column1 = column1
        End Sub

        ''' <summary>
        ''' Get: the cell at (RowIndex, ColumnIndex) relative to this range, as a Range.
        ''' Set: stores the value in that cell.
        ''' </summary>
        Default Public Property _Default(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                Return New Range(m_sheet, Row1 + RowIndex - 1, Column1 + ColumnIndex - 1)
            End Get
            Set(value As Object)
                m_sheet.SetValue(Row1 + RowIndex - 1, Column1 + ColumnIndex - 1, value)
            End Set
        End Property

        ''' <summary>The whole columns this range covers (from row 1).</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(m_sheet, 1, Column1)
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
