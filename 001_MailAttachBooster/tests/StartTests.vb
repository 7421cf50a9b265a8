''' <summary>
''' Start and settings: the form made and loaded as Sub Main does it, closed and made again.
''' </summary>
Public Class StartTests

    ''' <summary>No settings and no setting folder yet, as before a first start.</summary>
    Friend Shared Sub FirstStart()
        If IO.Directory.Exists(TestHome.Use()) Then IO.Directory.Delete(TestHome.Use(), True)
        MailAttachBooster.My.MySettings.Default.Reload()
    End Sub

    ''' <summary>A start on the saved settings; nothing is asked on the way.</summary>
    Friend Shared Function Start() As MainForm
        MailAttachBooster.My.MySettings.Default.Reload()
        Dim form As New MainForm()
        Assert.Empty(FormDriver.Answer(AddressOf form.Show))
        Return form
    End Function

    <Fact>
    Public Sub LoadJoinsThePackBoxes()
        TestHome.Use()
        Using form As New MainForm()
            form.Show()
            Application.DoEvents()
            form.chkPackFile3.Checked = True
            form.chkPackAll3.Checked = True
            Application.DoEvents()
            Assert.False(form.chkPackFile3.Checked)
            Assert.True(form.chkPackAll3_.Checked)
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The first start makes the setting folder and its list; the never-edited defaults
    ''' survive a close; what was typed, the window's place and size survive ファイル→閉じる.
    ''' </summary>
    <Fact>
    Public Sub RestartKeepsDefaultsAndTypedSettings()
        FirstStart()
        Using form As MainForm = Start()
            Assert.True(IO.File.Exists(IO.Path.Combine(form.txtSettingPath.Text, "LicenseList.xml")))
            form.Close()
        End Using
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(TestHome.Use(), "chosen")).FullName
        Using form As MainForm = Start()
            Assert.Equal({"smtp.gmail.com", "465", "PLAIN", "pop.gmail.com", "995"}, {form.txtSmtpServer.Text, form.txtSmtpPort.Text, form.cboSmtpAuth.Text, form.txtPopServer.Text, form.txtPopPort.Text})
            form.txtSmtpServer.Text = "127.0.0.1" : form.txtSmtpPort.Text = "2525" : form.chkSmtpSSL.Checked = False
            form.cboSmtpAuth.Text = "POP before SMTP" : form.txtSmtpAccount.Text = "alice"
            form.txtPopServer.Text = "localhost" : form.txtPopPort.Text = "2110"
            FormDriver.Answer(Sub() form.chkPopSSL.Checked = False, DialogResult.No)
            form.txtImportPath.Text = TestHome.Use() : form.txtExportPath.Text = folder
            form.TabControl1.SelectedTab = form.TabPage6
            form.txtSettingPath.Text = folder
            form.Bounds = New Drawing.Rectangle(33, 44, 900, 700)
            form.menu_MainForm_Close.PerformClick()
            Assert.True(form.IsDisposed)
        End Using
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "LicenseList.xml")))
        Using form As MainForm = Start()
            Assert.Equal({"127.0.0.1", "2525", "False", "POP before SMTP", "alice", "localhost", "2110", "False", TestHome.Use(), folder, folder},
                         {form.txtSmtpServer.Text, form.txtSmtpPort.Text, form.chkSmtpSSL.Checked.ToString(), form.cboSmtpAuth.Text, form.txtSmtpAccount.Text, form.txtPopServer.Text, form.txtPopPort.Text, form.chkPopSSL.Checked.ToString(), form.txtImportPath.Text, form.txtExportPath.Text, form.txtSettingPath.Text})
            Assert.Equal(New Drawing.Rectangle(33, 44, 900, 700), form.Bounds)
            Assert.Equal(FormWindowState.Normal, form.WindowState)
            Assert.True(form.grpPop.Enabled)
            form.Close()
        End Using
        FirstStart()
    End Sub
End Class
