''' <summary>
''' Acts as a loading screen: on load it shows itself, reads the system default locale's decimal
''' separator into decimalSeparator, advances the progress bar and opens frmMain, keeping
''' allow_event False until frmMain has been shown.
''' </summary>
Friend Class frmFirst
    Inherits System.Windows.Forms.Form


    Public Sub frmFirst_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        'This is a bug in the version of the .net framework
        'on windows itself comma and point should be changed
        'back to their default
        ForceDotForCurrentApplication()
        allow_event = False
        Me.Show()
        Me.Refresh()
        Me.Activate()
        decimalSeparator = "."
        Dim cBuf As String
        cBuf = Space(4)
        If GetLocaleInfo(GetSystemDefaultLCID(), LOCALE_SDECIMAL, cBuf, 4) Then
            ' The buffer is cut at its first null; a buffer with no null yields an empty separator
            ' instead of the "." default.
            decimalSeparator = Cstr2Bstr(cBuf)
        End If
        ShowProgress(10)
        lblLoading.Text = "Loading in progress"
        Me.Refresh()
        blnIsNewPrj = False
        frmMain.Show()
        allow_event = True
    End Sub

    Private Function Cstr2Bstr(ByRef buffer As String) As String
        Dim i As Integer
        i = InStr(1, buffer, vbNullChar)
        Cstr2Bstr = ""
        If i > 0 Then
            Cstr2Bstr = Strings.Left(buffer, i - 1)

        End If
    End Function

    Sub ShowProgress(ByRef i As Short)
        ProgressBar.Value = i
    End Sub

    Function AppPath() As Object
        Dim strPath As String
        strPath = My.Application.Info.DirectoryPath
        ' A backslash is appended only when missing, so "C:\App" becomes "C:\APP\".
        If Strings.Right(strPath, 1) <> "\" Then strPath = strPath & "\"
        AppPath = UCase(strPath)
    End Function
End Class
