' Restores and saves the window geometry and a license list, links the ten attachment rows to the
' form's controls, and sends one mail for each pending row of the SendList table over one SMTP
' connection. On load, LoadSettings runs before the default paths are filled in, and
' RelationControls builds FileSettingList, which SendCurrentRow later reads by slot number 0 to 9.
' btnSend_Click picks a logon object from the combo text, connects once, calls SendCurrentRow for
' each row whose MessageID is null, then closes the connection and offers ExportSendList.
' SendCurrentRow takes each header and file from the row's column and falls back to the form's
' text box when that column is null. It stores the sent Message-ID so that a later click skips the
' row, and it empties TempDirList after every row.
Imports DRADETEC
Imports System.IO
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents StateFile7DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StateFile8DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StateFile9DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportPathDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InsertDTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UpdateDTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComputerNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SendLogDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub menuMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sets the preset size, then forces Normal so that a minimized or maximized window shows at
    ''' that size.
    ''' </summary>
    Private Sub menuSize_800_600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSize_800_600.Click

        Me.Size = New Size(800, 600)
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub menuSize_1024_768_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSize_1024_768.Click

        Me.Size = New Size(1024, 768)
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub menuSize_1280_1024_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSize_1280_1024.Click

        Me.Size = New Size(1280, 1024)
        Me.WindowState = FormWindowState.Normal

    End Sub


    Private Sub LoadSettings()
        Try
            'バージョンが上がって最初の起動の時だけ、前のバージョンの設定を引き継ぐ
            If My.Settings.UpgradeRequired Then
                My.Settings.Upgrade()
                My.Settings.UpgradeRequired = False
            End If

            'フォームの位置とサイズを復元する
            Me.Width = My.Settings.MainForm_Width
            Me.Height = My.Settings.MainForm_Height
            Me.Location = New Point(My.Settings.MainForm_Location_X, My.Settings.MainForm_Location_Y)

            ' A stored width under 116 or height under 27 (for example 0) is replaced by 800 by
            ' 600, so the form never reopens as a sliver.
            If Me.Width < 116 Then
                Me.Width = 800
            End If
            If Me.Height < 27 Then
                Me.Height = 600
            End If

            ' The window state is applied after the size and location, so a maximized form still
            ' keeps its restored normal bounds.
            Me.WindowState = My.Settings.MainForm_WindowState

            ' The list is read only if the file exists. If the path box is still empty, Combine
            ' returns the bare file name, which resolves against the current directory.
            If File.Exists(IO.Path.Combine(Me.txtSettingPath.Text, "LicenseList.xml")) Then
                Me.MyDBDataSet.LicenseList.ReadXml(IO.Path.Combine(Me.txtSettingPath.Text, "LicenseList.xml"))
            End If
        Catch ex As Exception
            ' Any failure stops the restore at that step. The steps before it stay applied.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub MainForm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Geometry is saved only while the window is Normal, so minimizing or maximizing before
        ' closing keeps the last normal bounds. The state itself is always saved.
        Try
            'フォームの位置、サイズを保存する（最小化・最大化している時は通常の時の値を残す）
            If Me.WindowState = FormWindowState.Normal Then
                My.Settings.MainForm_Width = Me.Width
                My.Settings.MainForm_Height = Me.Height
                My.Settings.MainForm_Location_X = Me.Location.X
                My.Settings.MainForm_Location_Y = Me.Location.Y
            End If
            My.Settings.MainForm_WindowState = Me.WindowState

            '設定を保存 (Mono saves a never-edited default as an empty string unless it is set once)
            For Each pv As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues : pv.PropertyValue = pv.PropertyValue : Next
            My.Settings.Save()

            'シリアルの保存
            Me.MyDBDataSet.LicenseList.WriteXml(IO.Path.Combine(Me.txtSettingPath.Text, "LicenseList.xml"))

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' LoadSettings runs before the empty-path defaults below. On first run, its license
            ' read therefore sees whatever the setting box held, and the file is only created
            ' further down.
            LoadSettings()
            Me.Text = Me.Text & " " & My.Application.Info.Version.ToString()
            ' Must run before any send, because SendCurrentRow reads FileSettingList by index.
            RelationControls()
            If Me.txtImportPath.Text = "" Then
                Me.txtImportPath.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            End If
            If Me.txtExportPath.Text = "" Then
                Me.txtExportPath.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            End If
            ' First run: the setting folder is created and an empty LicenseList.xml is written
            ' there, so the next LoadSettings finds the file. CreateDirectory also builds any
            ' missing parent folders.
            If Me.txtSettingPath.Text = "" Then
                Me.txtSettingPath.Text = IO.Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData), "daldezo\MailAttachBooster")
                ' The box's tab is not shown yet, so (under Mono) its binding does not hand the path on to the setting.
                My.Settings.MainForm_txtSettingPath_Text = Me.txtSettingPath.Text
                IO.Directory.CreateDirectory(Me.txtSettingPath.Text)
                Me.MyDBDataSet.LicenseList.WriteXml(IO.Path.Combine(Me.txtSettingPath.Text, "LicenseList.xml"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub RelationControls()
        Try
            ' Bindings: the subject checkbox is enabled only while the body checkbox is checked,
            ' the body is read-only while file 0 goes into the body, and the subject is read-only
            ' while file 0 goes into the subject.
            Me.chkFile0InSubject.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.chkFile0InBody, "Checked"))
            Me.txtBody.DataBindings.Add(New System.Windows.Forms.Binding("ReadOnly", Me.chkFile0InBody, "Checked"))
            Me.txtSubject.DataBindings.Add(New System.Windows.Forms.Binding("ReadOnly", Me.chkFile0InSubject, "Checked"))

            ' Entry i must wrap the controls numbered i, because SendCurrentRow reads
            ' FileSettingList(i) for column File i. Adding entries in any other order would attach
            ' the wrong slot's settings.
            With Me.FileSettingList
                .Add(New FileSetting(Me.txtFile0, Me.btnFile0, Me.File0, Me.btnForFile0, Me.chkPackAll0, Me.chkPackAll0_, Me.chkPackFile0, Me.chkPackFile0_))
                .Add(New FileSetting(Me.txtFile1, Me.btnFile1, Me.File1, Me.btnForFile1, Me.chkPackAll1, Me.chkPackAll1_, Me.chkPackFile1, Me.chkPackFile1_))
                .Add(New FileSetting(Me.txtFile2, Me.btnFile2, Me.File2, Me.btnForFile2, Me.chkPackAll2, Me.chkPackAll2_, Me.chkPackFile2, Me.chkPackFile2_))
                .Add(New FileSetting(Me.txtFile3, Me.btnFile3, Me.File3, Me.btnForFile3, Me.chkPackAll3, Me.chkPackAll3_, Me.chkPackFile3, Me.chkPackFile3_))
                .Add(New FileSetting(Me.txtFile4, Me.btnFile4, Me.File4, Me.btnForFile4, Me.chkPackAll4, Me.chkPackAll4_, Me.chkPackFile4, Me.chkPackFile4_))
                .Add(New FileSetting(Me.txtFile5, Me.btnFile5, Me.File5, Me.btnForFile5, Me.chkPackAll5, Me.chkPackAll5_, Me.chkPackFile5, Me.chkPackFile5_))
                .Add(New FileSetting(Me.txtFile6, Me.btnFile6, Me.File6, Me.btnForFile6, Me.chkPackAll6, Me.chkPackAll6_, Me.chkPackFile6, Me.chkPackFile6_))
                .Add(New FileSetting(Me.txtFile7, Me.btnFile7, Me.File7, Me.btnForFile7, Me.chkPackAll7, Me.chkPackAll7_, Me.chkPackFile7, Me.chkPackFile7_))
                .Add(New FileSetting(Me.txtFile8, Me.btnFile8, Me.File8, Me.btnForFile8, Me.chkPackAll8, Me.chkPackAll8_, Me.chkPackFile8, Me.chkPackFile8_))
                .Add(New FileSetting(Me.txtFile9, Me.btnFile9, Me.File9, Me.btnForFile9, Me.chkPackAll9, Me.chkPackAll9_, Me.chkPackFile9, Me.chkPackFile9_))
            End With

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub


    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Try
            Dim auth As Net.ISmtpLogon = Nothing
            ' The combo text is matched exactly. Any other text, including an empty selection,
            ' leaves auth as Nothing, so the client is built without logon.
            Select Case Me.cboSmtpAuth.Text
                Case "Auto(CRAM-MD5/PLAIN/LOGIN)"
                    auth = New Net.AuthAuto(Me.txtSmtpAccount.Text, Me.txtSmtpPassword.Text)
                Case "POP before SMTP"
                    ' POP before SMTP uses the first address that DNS returns for the POP server.
                    ' A name that does not resolve throws and ends the whole batch at the outer
                    ' Catch.
                    auth = New Net.PopBeforeSMTP(Me.txtSmtpAccount.Text, Me.txtSmtpPassword.Text, System.Net.Dns.GetHostAddresses(Me.txtPopServer.Text)(0), Me.txtPopPort.Text)
                Case "CRAM-MD5"
                    auth = New Net.AuthCramMd5(Me.txtSmtpAccount.Text, Me.txtSmtpPassword.Text)
                Case "PLAIN"
                    auth = New Net.AuthPlain(Me.txtSmtpAccount.Text, Me.txtSmtpPassword.Text)
                Case "LOGIN"
                    auth = New Net.AuthLogin(Me.txtSmtpAccount.Text, Me.txtSmtpPassword.Text)
            End Select

            Dim smtp As Net.SmtpClient
            If auth Is Nothing Then
                smtp = New Net.SmtpClient(Me.txtSmtpServer.Text, Me.txtSmtpPort.Text)
            Else
                smtp = New Net.SmtpClient(Me.txtSmtpServer.Text, Me.txtSmtpPort.Text, auth)
            End If
            If chkSmtpSSL.Checked Then
                smtp.AuthenticationProtocol = Net.AuthenticationProtocols.SSL
            End If

            ' The handlers are attached to this click's new client only, so they are not stacked
            ' across clicks.
            AddHandler smtp.MessageReceive, AddressOf smtp_MessageReceive
            AddHandler smtp.MessageSend, AddressOf smtp_MessageSend
            AddHandler smtp.CertificateValidation, AddressOf smtp_CertificateValidation

            Me.AppendLog(Me.txtSmtpServer.Text & "に接続を開始します・・・", Nothing)
            ' If the connection fails (Connect closes its own connection), the batch ends here
            ' without offering the export.
            If smtp.Connect() = False Then
                Me.AppendLog(Me.txtSmtpServer.Text & "への接続に失敗しました。", Nothing)
                Exit Sub
            End If
            Me.AppendLog(Me.txtSmtpServer.Text & "に接続しました。", Nothing)


            Dim successCounter As Integer = 0
            Dim faildCounter As Integer = 0
            For Each dr As MyDBDataSet.SendListRow In Me.MyDBDataSet.SendList.Rows
                ' Only rows without a MessageID are sent. Rows that failed keep a null MessageID
                ' and are tried again on the next click, while rows already sent are skipped.
                If dr.IsMessageIDNull() = True Then
                    Me.AppendLog("==========", Nothing)
                    Me.AppendLog(dr.SendID.ToString() & "の送信を開始します・・・", Nothing)
                    If Me.SendCurrentRow(smtp, dr) = True Then
                        Me.AppendLog(dr.SendID.ToString() & "の送信に成功しました。", Nothing)
                        successCounter += 1
                    Else
                        Me.AppendLog(dr.SendID.ToString() & "の送信に失敗しました。", Nothing)
                        faildCounter += 1
                    End If
                End If
            Next

            Me.AppendLog("==========", Nothing)
            If successCounter > 0 Then
                Me.AppendLog(successCounter.ToString() & "通のメールを送信しました。", Nothing)
            End If
            If faildCounter > 0 Then
                Me.AppendLog(faildCounter.ToString() & "通の送信が失敗しました。", Nothing)
            End If
            Me.AppendLog("==========", Nothing)

            ' The connection is closed before the export question, so the dialog does not hold the
            ' server open.
            smtp.Close()
            Me.AppendLog(Me.txtSmtpServer.Text & "への接続を終了しました。", Nothing)
            If MessageBox.Show("処理が終了しました。" & vbCrLf & "送信リストを出力してよろしいですか？", "送信リストの出力", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Me.ExportSendList()
            End If

        Catch ex As Exception
            ' Any exception here, including a DNS failure, skips the summary and the export offer.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after SendMail completes and the Message-ID is stored in the row. Every
    ''' early exit and every exception returns False, which the caller counts as a failure.
    ''' </summary>
    Private Function SendCurrentRow(ByRef smtp As Net.SmtpClient, ByRef dr As MyDBDataSet.SendListRow) As Boolean
        Try
            ' SendLog is reset so the row's log covers only this attempt.
            dr.SendLog = ""
            Dim mailwriter As New Writer.MailWriter()

            '送信者を設定
            If dr.IsFromNull() Then
                mailwriter.FromAddress = Me.txtFrom.Text
                mailwriter.Headers.Add("From", Me.txtFrom.Text)

                If chkBccBackup.Checked = True Then
                    AddBcc(mailwriter, txtFrom.Text)
                End If


            Else
                mailwriter.FromAddress = dr.From
                mailwriter.Headers.Add("From", dr.From)

                If chkBccBackup.Checked = True Then
                    AddBcc(mailwriter, dr.From)
                End If
            End If

            'Reply-Toを設定
            If Not dr.IsReplyToNull() Then
                mailwriter.Headers.Add("Reply-To", dr.ReplyTo)
            ElseIf Me.txtReplyTo.Text <> "" Then
                mailwriter.Headers.Add("Reply-To", Me.txtReplyTo.Text)
            End If

            'Toを設定
            If dr.Is_ToNull() Then
                Me.AddTo(mailwriter, Me.txtTo.Text)
            Else
                Me.AddTo(mailwriter, dr._To)
            End If

            'Ccを設定
            If dr.IsCCNull() Then
                Me.AddCc(mailwriter, Me.txtCc.Text)
            Else
                Me.AddCc(mailwriter, dr.CC)
            End If

            'Bccを設定
            If dr.IsBccNull() Then
                Me.AddBcc(mailwriter, Me.txtBcc.Text)
            Else
                Me.AddBcc(mailwriter, dr.Bcc)
            End If

            'アドレスがなければメールを送れない
            If mailwriter.ToAddressList.Count = 0 Then
                Me.AppendLog("[NoAddress]", dr)
                Return False
            End If

            Dim multipart As New Writer.MultiPart()
            Dim packAllList As New List(Of String)

            'SubjectとBodyを設定
            Me.SetSubjectAndBody(dr, mailwriter, multipart)

            ' With chkFile0InBody checked, slot 0 is never attached, and the loop covers slots 1
            ' to 9.
            Dim startIndex As Integer = 0
            If chkFile0InBody.Checked = True Then
                startIndex = 1
            End If
            Dim filei As String = ""
            For i As Integer = startIndex To 9
                '0から9までのパス候補の取得
                filei = ""
                ' A null File i column falls back to that slot's common path. A non-null row value
                ' wins even when it is empty, and an empty path skips the slot.
                If dr.IsNull("File" & i.ToString()) Then
                    filei = Me.FileSettingList(i).CommonPath.Text
                Else
                    filei = dr.Item("File" & i.ToString())
                End If
                If filei = "" Then
                    Continue For
                End If

                ' A missing file is logged as NoFile and skipped. It does not fail the row.
                If My.Computer.FileSystem.FileExists(filei) = True Then
                    Dim length As Long = My.Computer.FileSystem.GetFileInfo(filei).Length
                    Me.AppendLog("[" & i & "]" & length.ToString(), dr)

                    ' PackAll takes precedence over PackFile. Example: slots 2 and 5 set to
                    ' PackAll and slot 3 set to PackFile give one archive built after the loop for
                    ' files 2 and 5, plus a single-file archive for file 3 added in loop order.
                    If Me.FileSettingList.Item(i).PackAll.Checked = True Then
                        packAllList.Add(filei)

                    ElseIf Me.FileSettingList.Item(i).PackFile.Checked = True Then
                        filei = Me.RowZip(New String() {filei}, dr)
                        ' If the single-file archive was not produced, the whole row fails with
                        ' NoZip.
                        If File.Exists(filei) = False Then
                            Me.AppendLog("[" & i & "]NoZip", dr)
                            Return False
                        End If
                        multipart.AddPart(New Writer.FilePart(filei))

                    Else
                        multipart.AddPart(New Writer.FilePart(filei))

                    End If
                Else
                    Me.AppendLog("[" & i & "]NoFile", dr)

                End If
            Next

            If packAllList.Count > 0 Then
                ' All PackAll files share one archive, which is added after all the individual
                ' parts.
                Dim PackAllPath As String = Me.RowZip(packAllList.ToArray, dr)
                multipart.AddPart(New Writer.FilePart(PackAllPath))
            End If

            'ヘッダ情報追加
            mailwriter.Headers.Add("X-Mailer", "MailAttachBooster 1.0 (Powerd By DRADETEC)")
            mailwriter.MainPart = multipart
            'メールの送信
            Me.txtLog.AppendText("SendID[" & dr.SendID.ToString("D") & "]")
            smtp.SendMail(mailwriter)
            ' The Message-ID header is read back after SendMail. Storing it marks the row as sent
            ' for the loop in btnSend_Click.
            dr.MessageID = mailwriter.Headers("Message-ID")
            Me.txtLog.AppendText(mailwriter.Headers("Message-ID") & vbCrLf)
            Return True
        Catch ex As Exception
            ' The error is shown, and the row is reported as failed. The batch goes on with the
            ' next row.
            MsgBox(ex.ToString())
            Return False
        Finally
            ' Runs on every exit, including NoAddress and NoZip. Each directory in TempDirList is
            ' deleted with its contents, and the list is cleared so the next row starts empty.
            For Each temp As String In Me.TempDirList
                Directory.Delete(temp, True)
            Next
            Me.TempDirList.Clear()
        End Try
    End Function

    ''' <summary>
    ''' Splits on commas and skips empty pieces, so "a@x,,b@x," adds two addresses. Surrounding
    ''' spaces are kept as part of an address. The To header gets the raw, unsplit string.
    ''' </summary>
    Private Sub AddTo(ByVal mail As Writer.MailWriter, ByVal _To As String)
        Try
            Dim list() As String
            list = Split(_To, ",")
            For Each address As String In list
                If address.Length > 0 Then
                    mail.ToAddressList.Add(address)
                End If
            Next
            mail.Headers.Add("To", _To)
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Cc addresses join the same envelope recipient list as To, and a Cc header carries the raw
    ''' string.
    ''' </summary>
    Private Sub AddCc(ByVal mail As Writer.MailWriter, ByVal Cc As String)
        Try
            Dim list() As String
            list = Split(Cc, ",")
            For Each address As String In list
                If address.Length > 0 Then
                    mail.ToAddressList.Add(address)
                End If
            Next
            mail.Headers.Add("Cc", Cc)
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Adds envelope recipients only, with no header, so these addresses stay hidden from the other
    ''' recipients.
    ''' </summary>
    Private Sub AddBcc(ByVal mail As Writer.MailWriter, ByVal Bcc As String)
        Try
            Dim list() As String
            list = Split(Bcc, ",")
            For Each address As String In list
                If address.Length > 0 Then
                    mail.ToAddressList.Add(address)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' At a width of 1024 or more, the POP group moves to the right beside the log, and the log
    ''' moves up and grows taller. Below that width, the group is stacked above a shorter log. The
    ''' threshold equals the 1024 preset's width.
    ''' </summary>
    Private Sub MainForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            If Me.Width >= 1024 Then
                grpPop.Left = 778
                grpPop.Top = 29
                txtLog.Top = 180
                txtLog.Height = 205
            Else
                grpPop.Left = 536
                grpPop.Top = 180
                txtLog.Top = 306
                txtLog.Height = 79
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

End Class
