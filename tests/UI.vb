Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Every test runs on one thread, where the program's default form instances live (My.Forms keeps
''' them per thread). Start brings the program up once, as My.MyApplication does: the splash form
''' frmFirst, whose Load shows frmMain.
''' </summary>
Friend Module UI
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private started As Boolean
    Private uiError As Exception

    Public Sub Run(ByVal action As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each a In work.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub)
                AddHandler Application.ThreadException, Sub(sender, e) uiError = e.Exception
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         If Not started Then
                             started = True
                             Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Simusat.frmMain).Assembly.Location)
                             Forms.frmFirst.Show()
                             For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                         End If
                         If uiError Is Nothing Then action()
                         For i = 1 To 50 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
                     Catch ex As Exception
                         failure = ex
                     Finally
                         If uiError IsNot Nothing Then failure = uiError
                         uiError = Nothing
                         finished.Set()
                     End Try
                 End Sub)
        finished.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Raises a control's event as the user's action does (OnLeave, OnClick).</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal onEvent As String)
        ctl.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(ctl, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a value into a box and leaves it.</summary>
    Public Sub Enter(ByVal box As Control, ByVal text As String)
        box.Text = text
        Raise(box, "OnLeave")
    End Sub

    ''' <summary>
    ''' Runs a click whose file or colour dialog the user accepts, with the name or colour it shows
    ''' or with fileName typed in, and whose message boxes are answered No (OK where that is the
    ''' only answer). Every tick while a dialog is open tries again, as it may not be ready yet.
    ''' Tests delete the images they save: Mono's dialog makes thumbnails of the images in its
    ''' folder on another thread, and accepting it meanwhile deadlocks.
    ''' </summary>
    Public Sub ClickAccepting(ByVal button As ButtonBase, Optional ByVal fileName As String = Nothing)
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.Visible AndAlso f.GetType().DeclaringType Is GetType(CommonDialog) Then
                                       If fileName IsNot Nothing Then
                                           For Each box In f.Controls.OfType(Of ComboBox)().Where(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
                                               box.Text = fileName
                                           Next
                                       End If
                                       Call If(f.AcceptButton, f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK")).PerformClick()
                                   ElseIf f.Visible AndAlso f.GetType().DeclaringType Is GetType(MessageBox) Then
                                       f.Controls.OfType(Of Button)().OrderBy(Function(b) b.Text <> "No").First().PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Raise(button, "OnClick")
        t.Stop()
    End Sub

    ''' <summary>The program's default form instances.</summary>
    Public ReadOnly Property Forms As Simusat.My.MyProject.MyForms
        Get
            Return Simusat.My.MyProject.Forms
        End Get
    End Property
End Module
