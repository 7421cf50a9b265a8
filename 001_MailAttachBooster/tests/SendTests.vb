Imports DRADETEC.Reader
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Import, edit, clear, export and send, driven on the form against the
''' local mail servers (scripts/mail-servers.sh): alice and bob get the mails by local part.
''' </summary>
Public Class SendTests
    Implements IDisposable

    Private ReadOnly Dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(TestHome.Use(), "send" & Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly Form As MainForm = Open()

    ''' <summary>The form on the plain SMTP port without logon, with empty common fields and no packing.</summary>
    Private Function Open() As MainForm
        Dim f As New MainForm()
        f.Show()
        Application.DoEvents()
        f.txtSmtpServer.Text = "127.0.0.1" : f.txtSmtpPort.Text = "2525" : f.cboSmtpAuth.Text = "なし" : f.chkSmtpSSL.Checked = False
        f.txtFrom.Text = "alice@example.test" : f.chkBccBackup.Checked = False
        f.txtSubject.Text = "" : f.txtBody.Text = "" : f.txtZipPass.Text = "" : f.nudPassFromSendID.Value = 0
        For i As Integer = 0 To 9
            CType(f.Controls.Find("chkPackAll" & i, True).Single(), CheckBox).Checked = False
        Next
        f.txtExportPath.Text = Dir
        Return f
    End Function

    ''' <summary>Closes the form and puts the settings it saved back to their defaults for the other tests.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
        MailAttachBooster.My.MySettings.Default.Reset()
    End Sub

    ''' <summary>A file in the test folder (CP932 text).</summary>
    Private Function NewFile(name As String, content As String) As String
        Dim path As String = IO.Path.Combine(Dir, name)
        IO.File.WriteAllText(path, content, Text.Encoding.GetEncoding(932))
        Return path
    End Function

    ''' <summary>Writes a send list (CP932, "|" stands for a tab) and clicks 送信リスト読込; returns the boxes shown.</summary>
    Private Function Import(ParamArray lines() As String) As List(Of String)
        Form.txtImportPath.Text = NewFile(Guid.NewGuid().ToString("N") & ".txt", String.Join(vbCrLf, lines).Replace("|", vbTab) & vbCrLf)
        Return FormDriver.Answer(AddressOf Form.btnImport.PerformClick)
    End Function

    Private Function Send(ParamArray answers() As Object) As List(Of String)
        Return FormDriver.Answer(AddressOf Form.btnSend.PerformClick, answers)
    End Function

    Private Function Row(i As Integer) As MyDBDataSet.SendListRow
        Return Form.MyDBDataSet.SendList(i)
    End Function

    Private Shared Function Attachments(mail As MailReader) As String()
        Return Enumerable.Range(0, mail.FileCount).Select(Function(i) mail.FileCollection(i).FileName).ToArray()
    End Function

    Private Shared Function Data(mail As MailReader, i As Integer) As Byte()
        Return mail.FileCollection(i).GetData(0, mail.FileCollection(i).FileSize)
    End Function

    ''' <summary>
    ''' Opens a zip with the first password (every entry must be encrypted), and for each further
    ''' password the zip inside it; returns the innermost entries as "name=text" (CP932), comma-joined.
    ''' </summary>
    Private Shared Function Unzip(bytes As Byte(), ParamArray passwords() As String) As String
        Using z As New ZipFile(New IO.MemoryStream(bytes)) With {.Password = passwords(0)}
            Dim entries As ZipEntry() = z.Cast(Of ZipEntry)().ToArray()
            Assert.All(entries, Sub(e) Assert.True(e.IsCrypted))
            Dim contents As Byte()() = entries.Select(Function(e) New IO.BinaryReader(z.GetInputStream(e)).ReadBytes(CInt(e.Size))).ToArray()
            If passwords.Length > 1 Then Return Unzip(contents.Single(), passwords.Skip(1).ToArray())
            Return String.Join(",", entries.Select(Function(e, i) e.Name & "=" & Text.Encoding.GetEncoding(932).GetString(contents(i))))
        End Using
    End Function

    ''' <summary>
    ''' A list file imported and sent: each mail with its attachments (row path and common
    ''' path, as they are) and the licence footer in the Maildirs; log box, SendLog, MessageID; a refused
    ''' row counted as failed; a second Send retries only that row.
    ''' </summary>
    <Fact>
    Public Sub ImportedListIsSent()
        Dim a As String = NewFile("a.txt", "添付A")
        Form.txtFile2.Text = NewFile("b.txt", "common B")
        Assert.Empty(Import("To|Subject|Body|File1", "bob@example.test|件名一|本文一|" & a, "alice@example.test|件名二||", "refused@example.test|x||"))
        Assert.Equal(3, Form.grdSendList.Rows.Count)

        Dim boxes As List(Of String) = Send(DialogResult.OK, DialogResult.No)
        Assert.Equal(2, boxes.Count)
        Assert.Contains("あて先登録に失敗しました。", boxes(0))
        Assert.Contains("送信リストを出力してよろしいですか？", boxes(1))
        Assert.Contains("2通のメールを送信しました。", Form.txtLog.Text)
        Assert.Contains("1通の送信が失敗しました。", Form.txtLog.Text)
        Assert.Contains(Row(0).MessageID, Form.txtLog.Text)
        Assert.True(Row(2).IsMessageIDNull())

        Dim mail As MailReader = FormDriver.Mails("bob", Row(0).MessageID).Single()
        Assert.Equal("件名一", mail.HeaderCollection("Subject"))
        Assert.StartsWith("本文一", mail.MainText)
        Assert.Contains("This Mail Send By MailAttachBooster [NoRegist]", mail.MainText)
        Assert.Equal({"a.txt", "b.txt"}, Attachments(mail))
        Assert.Equal("添付A", Text.Encoding.GetEncoding(932).GetString(Data(mail, 0)))
        Assert.Equal("[1]" & IO.File.ReadAllBytes(a).Length & "[2]8", Row(0).SendLog)
        Assert.Equal("件名二", FormDriver.Mails("alice", Row(1).MessageID).Single().HeaderCollection("Subject"))

        Form.txtLog.Clear()
        Assert.Equal(2, Send(DialogResult.OK, DialogResult.No).Count)
        Assert.DoesNotContain(Row(0).SendID.ToString(), Form.txtLog.Text)
        Assert.DoesNotContain(Row(1).SendID.ToString(), Form.txtLog.Text)
        Assert.Contains("1通の送信が失敗しました。", Form.txtLog.Text)
    End Sub

    ''' <summary>
    ''' To/CC/Bcc/From/ReplyTo from the row, or (empty cells) from the common fields; Bcc to self;
    ''' subject and body by each join mode of cboJoinList.
    ''' </summary>
    <Theory>
    <InlineData("個別詳細を優先(標準)", "個別", "個別本文")>
    <InlineData("個別詳細の後ろに結合", "個別共通", "個別本文共通本文")>
    <InlineData("個別詳細の前に結合", "共通個別", "共通本文個別本文")>
    Public Sub AddressesAndJoinModes(mode As String, subject As String, body As String)
        Form.txtTo.Text = "bob@common.test" : Form.txtCc.Text = "alice@commoncc.test" : Form.txtBcc.Text = "alice@commonbcc.test"
        Form.txtFrom.Text = "alice@commonfrom.test" : Form.txtReplyTo.Text = "alice@commonreply.test"
        Form.txtSubject.Text = "共通" : Form.txtBody.Text = "共通本文" : Form.chkBccBackup.Checked = True : Form.cboJoinList.Text = mode
        ' (the second row's ZipPass, unused without attachments, keeps its line from being skipped as blank)
        Import("To|CC|Bcc|From|ReplyTo|Subject|Body|ZipPass", "bob@row.test|alice@rowcc.test|alice@rowbcc.test|bob@rowfrom.test|bob@rowreply.test|個別|個別本文|", "|||||||p")
        Send(DialogResult.No)

        Dim rowMail As MailReader = FormDriver.Mails("bob", Row(0).MessageID).Single()
        Dim commonMail As MailReader = FormDriver.Mails("bob", Row(1).MessageID).Single()
        Assert.Equal({"bob@rowfrom.test", "bob@row.test", "alice@rowcc.test", "bob@rowreply.test", Nothing, subject},
                     {"From", "To", "Cc", "Reply-To", "Bcc", "Subject"}.Select(Function(h) rowMail.HeaderCollection(h)))
        Assert.Equal({"alice@commonfrom.test", "bob@common.test", "alice@commoncc.test", "alice@commonreply.test", Nothing, "共通"},
                     {"From", "To", "Cc", "Reply-To", "Bcc", "Subject"}.Select(Function(h) commonMail.HeaderCollection(h)))
        Assert.StartsWith(body & vbCrLf, rowMail.MainText)
        Assert.StartsWith("共通本文" & vbCrLf, commonMail.MainText)
        For Each bcc As String In {"alice@rowbcc.test", "bob@rowfrom.test", "alice@commonbcc.test", "alice@commonfrom.test"}
            Assert.Contains("RCPT TO: <" & bcc & ">", Form.txtLog.Text)
        Next
    End Sub

    ''' <summary>
    ''' File0 (row path, else the common one; CRLF or LF line ends) as the body, with and without its
    ''' first line as the subject; slot 0 is then not attached.
    ''' </summary>
    <Theory>
    <InlineData(False, vbCrLf)>
    <InlineData(True, vbCrLf)>
    <InlineData(True, vbLf)>
    Public Sub File0AsBody(inSubject As Boolean, newLine As String)
        Form.txtSubject.Text = "共通件名" : Form.chkFile0InBody.Checked = True : Form.chkFile0InSubject.Checked = inSubject
        Form.txtFile0.Text = NewFile("common0.txt", "共通一行目" & newLine & "共通二行目")
        Import("To|File0|File1", "bob@example.test|" & NewFile("row0.txt", "一行目" & newLine & "二行目") & "|" & NewFile("a.txt", "A"), "bob@example.test||")
        Send(DialogResult.No)

        Dim rowMail As MailReader = FormDriver.Mails("bob", Row(0).MessageID).Single()
        Dim commonMail As MailReader = FormDriver.Mails("bob", Row(1).MessageID).Single()
        Assert.Equal({"a.txt"}, Attachments(rowMail))
        Assert.Empty(Attachments(commonMail))
        If inSubject Then
            Assert.Equal({"一行目", "共通一行目"}, {rowMail.HeaderCollection("Subject"), commonMail.HeaderCollection("Subject")})
            Assert.StartsWith("二行目" & vbCrLf & vbCrLf & "=====", rowMail.MainText)
            Assert.StartsWith("共通二行目" & vbCrLf & vbCrLf & "=====", commonMail.MainText)
        Else
            Assert.Equal({"共通件名", "共通件名"}, {rowMail.HeaderCollection("Subject"), commonMail.HeaderCollection("Subject")})
            Assert.StartsWith("一行目" & vbCrLf & "二行目" & vbCrLf & vbCrLf & "=====", rowMail.MainText)
            Assert.StartsWith("共通一行目" & vbCrLf & "共通二行目" & vbCrLf & vbCrLf & "=====", commonMail.MainText)
        End If
    End Sub

    ''' <summary>
    ''' PackFile (a zip each) and PackAll (one zip) with the password from ZipPass, else from SendID's
    ''' first N characters (written back to the row), else the common one; double compression under
    ''' the common password; a missing file logged; no temporary zip folder left.
    ''' </summary>
    <Theory>
    <InlineData(8, "", False)>
    <InlineData(0, "common", True)>
    Public Sub ZipsAndPasswords(fromSendID As Integer, common As String, doubled As Boolean)
        Form.nudPassFromSendID.Value = fromSendID : Form.txtZipPass.Text = common : Form.chkDoubleCompress.Checked = doubled
        Form.chkPackFile1.Checked = True : Form.chkPackAll2.Checked = True : Form.chkPackAll3.Checked = True
        Dim files As String = NewFile("a.txt", "A") & "|" & NewFile("b.txt", "B") & "|" & NewFile("c.txt", "C") & "|" & IO.Path.Combine(Dir, "none.txt")
        Import("To|ZipPass|File1|File2|File3|File4", "bob@example.test|rowpass|" & files, "bob@example.test||" & files)
        Dim tempBefore As String() = IO.Directory.GetDirectories(IO.Path.GetTempPath())
        Send(DialogResult.No)

        Assert.Empty(IO.Directory.GetDirectories(IO.Path.GetTempPath()).Except(tempBefore).Where(Function(d) IO.Directory.GetFiles(d, "*.zip").Length > 0))
        Dim fromRow As String = If(fromSendID > 0, Row(1).SendID.ToString().Substring(0, fromSendID), common)
        If fromSendID > 0 Then Assert.Equal(fromRow, Row(1).ZipPass)
        For Each r As Integer In {0, 1}
            Dim mail As MailReader = FormDriver.Mails("bob", Row(r).MessageID).Single()
            Dim passwords As String() = If(doubled, {common, If(r = 0, "rowpass", fromRow)}, {If(r = 0, "rowpass", fromRow)})
            Assert.Equal({"a.zip", "b.zip"}, Attachments(mail))
            Assert.Equal("a.txt=A", Unzip(Data(mail, 0), passwords))
            Assert.Equal("b.txt=B,c.txt=C", Unzip(Data(mail, 1), passwords))
            Assert.Contains("[4]NoFile", Row(r).SendLog)
            Assert.Equal(doubled, Row(r).SendLog.Contains("[DoublePass]common"))
        Next
        Assert.Equal(common <> "", Row(1).SendLog.Contains("[CommonPass]common"))
    End Sub

    ''' <summary>
    ''' Each logon of cboSmtpAuth (its AUTH command in the log box; POP before SMTP logs on to the POP
    ''' server first), SSL on the SMTPS port (to "localhost", which the trusted certificate names; to
    ''' 127.0.0.1 the certificate's name is wrong and it is refused), and a wrong password (no
    ''' connection, nothing sent).
    ''' </summary>
    <Theory>
    <InlineData("なし", "127.0.0.1", "2525", False, "", "", True)>
    <InlineData("Auto(CRAM-MD5/PLAIN/LOGIN)", "127.0.0.1", "2525", False, "alicepass", "AUTH CRAM-MD5", True)>
    <InlineData("CRAM-MD5", "127.0.0.1", "2525", False, "alicepass", "AUTH CRAM-MD5", True)>
    <InlineData("PLAIN", "127.0.0.1", "2525", False, "alicepass", "AUTH PLAIN", True)>
    <InlineData("LOGIN", "127.0.0.1", "2525", False, "alicepass", "AUTH LOGIN", True)>
    <InlineData("POP before SMTP", "127.0.0.1", "2525", False, "alicepass", "", True)>
    <InlineData("PLAIN", "localhost", "2465", True, "alicepass", "AUTH PLAIN", True)>
    <InlineData("PLAIN", "127.0.0.1", "2465", True, "alicepass", "", False)>
    <InlineData("LOGIN", "127.0.0.1", "2525", False, "wrong", "AUTH LOGIN", False)>
    Public Sub Logons(auth As String, server As String, port As String, ssl As Boolean, password As String, command As String, sent As Boolean)
        Dim popLogins As Func(Of Integer) = Function() IO.File.ReadAllLines(IO.Path.Combine(FormDriver.MailRoot, "..", "dovecot.log")).Count(Function(l) l.Contains("Login: user=<alice>"))
        Dim popBefore As Integer = popLogins()
        TestHome.TrustMailServers()
        Form.cboSmtpAuth.Text = auth : Form.txtSmtpServer.Text = server : Form.txtSmtpPort.Text = port : Form.chkSmtpSSL.Checked = ssl
        Form.txtSmtpAccount.Text = "alice" : Form.txtSmtpPassword.Text = password
        Form.txtPopServer.Text = "127.0.0.1" : Form.txtPopPort.Text = "2110"
        Import("To", "alice@example.test")
        Assert.Equal(If(sent, 1, 0), Send(DialogResult.No).Count)
        Assert.Contains(command, Form.txtLog.Text)
        Assert.Equal(auth = "POP before SMTP", popLogins() > popBefore)
        If sent Then
            Assert.Single(FormDriver.Mails("alice", Row(0).MessageID))
        Else
            Assert.True(Row(0).IsMessageIDNull())
            Assert.Contains("127.0.0.1への接続に失敗しました。", Form.txtLog.Text)
        End If
    End Sub

    ''' <summary>
    ''' Import through "..." (file chosen, then read), a missing file's message; a row with a
    ''' MessageID is read-only once entered; クリア keeps the list on Cancel, empties it on OK.
    ''' </summary>
    <Fact>
    Public Sub ImportEditAndClear()
        Form.txtImportPath.Text = IO.Path.Combine(Dir, "none.txt")
        Assert.Equal({IO.Path.Combine(Dir, "none.txt") & " が見つかりません。"}, FormDriver.Answer(AddressOf Form.btnImport.PerformClick))
        Dim list As String = NewFile("list.txt", ("To|MessageID" & vbCrLf & "bob@example.test|<sent@example.test>" & vbCrLf & "bob@example.test|").Replace("|", vbTab))
        Dim boxes As List(Of String) = FormDriver.Answer(AddressOf Form.btnImportPath.PerformClick, list, DialogResult.Yes)
        Assert.Contains("続けて読み込みますか？", boxes(1))
        Assert.Equal(2, Form.MyDBDataSet.SendList.Count)

        Form.grdSendList.CurrentCell = Form.grdSendList.Rows(1).Cells(1)
        Form.grdSendList.CurrentCell = Form.grdSendList.Rows(0).Cells(1)
        Assert.True(Form.grdSendList.Rows(0).ReadOnly)
        Assert.False(Form.grdSendList.Rows(1).ReadOnly)

        Assert.Equal({"送信リストをクリアします。よろしいですか？"}, FormDriver.Answer(AddressOf Form.btnSendListClear.PerformClick, DialogResult.Cancel))
        Assert.Equal(2, Form.MyDBDataSet.SendList.Count)
        FormDriver.Answer(AddressOf Form.btnSendListClear.PerformClick, DialogResult.OK)
        Assert.Equal(0, Form.MyDBDataSet.SendList.Count)
    End Sub

    ''' <summary>
    ''' The offer after a send, 送信リスト出力 and File→エクスポート each write
    ''' &lt;export folder&gt;/&lt;yyyyMMddHHmmss&gt;SendList.txt (24-hour clock), CP932, tab-separated, strings
    ''' quoted; the export read back gives the rows again, the unsent one without MessageID.
    ''' </summary>
    <Fact>
    Public Sub ExportAndReimport()
        Import("To|Subject", "bob@example.test|件名""引用", "refused@example.test|x")
        Dim exported As New List(Of String)
        exported.Add(Send(DialogResult.OK, DialogResult.Yes).Last())
        exported.Add(FormDriver.Answer(AddressOf Form.btnExport.PerformClick).Single())
        exported.Add(FormDriver.Answer(AddressOf Form.menuExport.PerformClick).Single())
        Dim path As String = ""
        For Each box As String In exported
            Assert.Matches("^" & Text.RegularExpressions.Regex.Escape(Dir) & "/\d{14}SendList\.txtに送信リストを出力しました。$", box)
            path = box.Replace("に送信リストを出力しました。", "")
            Dim stamp As Date = Date.ParseExact(IO.Path.GetFileName(path).Substring(0, 14), "yyyyMMddHHmmss", Nothing)
            Assert.InRange(stamp, Now.AddMinutes(-1), Now)
            Dim lines As String() = IO.File.ReadAllLines(path, Text.Encoding.GetEncoding(932))
            Assert.StartsWith("SendID" & vbTab & "To" & vbTab & "CC" & vbTab, lines(0))
            Assert.Contains(vbTab & """bob@example.test""" & vbTab, lines(1))
            Assert.Contains(vbTab & """件名""""引用""" & vbTab, lines(1))
        Next

        Dim sendIDs As Guid() = {Row(0).SendID, Row(1).SendID}
        Dim messageID As String = Row(0).MessageID
        FormDriver.Answer(AddressOf Form.btnSendListClear.PerformClick, DialogResult.OK)
        Form.txtImportPath.Text = path
        Assert.Empty(FormDriver.Answer(AddressOf Form.btnImport.PerformClick))
        Assert.Equal(sendIDs, {Row(0).SendID, Row(1).SendID})
        Assert.Equal("件名""引用", Row(0).Subject)
        Assert.Equal(messageID, Row(0).MessageID)
        Assert.True(Row(1).IsMessageIDNull())
    End Sub
End Class
