''' <summary>
''' Answers the modal boxes a click opens, as a user would, and finds delivered mails.
''' Under Mono a MessageBox, OpenFileDialog or FolderBrowserDialog is a modal Form on the UI thread:
''' a WinForms Timer started before the click finds it among Application.OpenForms and closes it.
''' </summary>
Friend Module FormDriver
    ''' <summary>
    ''' Runs action (e.g. a PerformClick) and answers each modal box it opens, in order, with the next
    ''' answer: a DialogResult, or a String path (file/folder dialog: path chosen, then OK). Boxes past
    ''' the answers get OK. Returns the texts shown (message box text, dialog title), in order.
    ''' </summary>
    Friend Function Answer(action As Action, ParamArray answers() As Object) As List(Of String)
        Dim texts As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Modal OrElse handled.Contains(f) Then Continue For
                    handled.Add(f)
                    Dim a As Object = If(texts.Count < answers.Length, answers(texts.Count), DialogResult.OK)
                    Dim textField = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Dim owner = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    texts.Add(If(textField IsNot Nothing, CStr(textField.GetValue(f)), f.Text))
                    Dim dialog As Object = owner?.GetValue(f)
                    If dialog IsNot Nothing Then OpenedAt = If(TypeOf dialog Is FileDialog, If(dialog.FileName <> "", dialog.FileName, dialog.InitialDirectory), dialog.SelectedPath)
                    If TypeOf a Is String Then
                        If TypeOf dialog Is FileDialog Then
                            ' Mono's file dialog takes a closed form for Cancel: type the name and press its Open button.
                            GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog).Text = a
                            GetType(FileDialog).GetField("openSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog).PerformClick()
                            Continue For
                        End If
                        dialog.SelectedPath = a
                        a = DialogResult.OK
                    End If
                    f.DialogResult = CType(a, DialogResult)
                Next
            End Sub
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>The path the last file or folder dialog answered opened at (FileName, else InitialDirectory; SelectedPath).</summary>
    Friend OpenedAt As String

    Friend ReadOnly Property MailRoot As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("MAILTEST_ROOT"), "/tmp/mailtest"), "maildir")

    ''' <summary>
    ''' The mails in user's Maildir (new/ and cur/) whose raw text contains marker (e.g. a Message-ID),
    ''' parsed; waits up to 5 s for at least one. Dovecot may move a file from new/ to cur/ meanwhile.
    ''' </summary>
    Friend Function Mails(user As String, marker As String) As List(Of DRADETEC.Reader.MailReader)
        For attempt As Integer = 1 To 50
            Dim found As New List(Of DRADETEC.Reader.MailReader)
            Try
                For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(MailRoot, user), "*", IO.SearchOption.AllDirectories)
                    If Not {"new", "cur"}.Contains(IO.Path.GetFileName(IO.Path.GetDirectoryName(file))) Then Continue For
                    Dim bytes As Byte() = IO.File.ReadAllBytes(file)
                    If Text.Encoding.ASCII.GetString(bytes).Contains(marker) Then found.Add(New DRADETEC.Reader.MailReader(New IO.MemoryStream(bytes), False))
                Next
                If found.Count > 0 Then Return found
            Catch ex As IO.IOException
            End Try
            Threading.Thread.Sleep(100)
        Next
        Return New List(Of DRADETEC.Reader.MailReader)
    End Function
End Module
