''' <summary>
''' The licence list, the window and help menus, the logon choices and the file and
''' folder choosers, driven on the form; each box or dialog the code opens is answered.
''' </summary>
Public Class SettingsTests

    ''' <summary>Shows the tab that holds control, as a user does before typing into it or clicking it.</summary>
    Private Shared Function Shown(Of T As Control)(form As MainForm, control As T) As T
        Dim page As Control = control.Parent
        While TypeOf page IsNot TabPage AndAlso page IsNot form : page = page.Parent : End While
        If TypeOf page Is TabPage Then form.TabControl1.SelectedTab = page
        Application.DoEvents()
        Return control
    End Function

    ''' <summary>Clicks button on its tab (a hidden button takes no click) and answers what it opens.</summary>
    Private Shared Function Click(form As MainForm, button As Button, ParamArray answers() As Object) As List(Of String)
        Return FormDriver.Answer(AddressOf Shown(form, button).PerformClick, answers)
    End Function

    ''' <summary>
    ''' A list placed in the setting folder shows in the grid; 追加 refuses a listed domain and a code
    ''' that does not match; a listed domain whose code does not match still gets the footer.
    ''' </summary>
    <Fact>
    Public Sub LicenceListIsReadAndChecked()
        StartTests.FirstStart()
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(TestHome.Use(), "licences")).FullName
        Dim path As String = IO.Path.Combine(folder, "LicenseList.xml")
        Using placed As New MyDBDataSet()
            placed.LicenseList.AddLicenseListRow("example.org", "not-a-code", Now, Now, "pc", "user")
            placed.LicenseList.WriteXml(path)
        End Using
        MailAttachBooster.My.MySettings.Default.MainForm_txtSettingPath_Text = folder
        MailAttachBooster.My.MySettings.Default.Save()
        Using form As MainForm = StartTests.Start()
            Assert.Equal("example.org", Shown(form, form.LicenseListDataGridView).Rows.Cast(Of DataGridViewRow)().Single().Cells(0).Value)
            form.txtDomainName.Text = "someone@example.org" : form.txtLicencedCode.Text = "not-a-code"
            Assert.Equal({"そのドメインはすでに登録されています。"}, Click(form, form.btnAddLicence))
            form.txtDomainName.Text = "example.net" : form.txtLicencedCode.Text = "not-a-code"
            Assert.Equal({"DomainNameとLicenseCodeが一致しません。"}, Click(form, form.btnAddLicence))
            Assert.Equal(1, form.LicenseListDataGridView.Rows.Count)

            form.txtSmtpServer.Text = "127.0.0.1" : form.txtSmtpPort.Text = "2525" : form.cboSmtpAuth.Text = "なし" : form.chkSmtpSSL.Checked = False
            form.txtFrom.Text = "alice@example.org" : form.chkBccBackup.Checked = False
            Dim row As MyDBDataSet.SendListRow = form.MyDBDataSet.SendList.NewSendListRow()
            row._To = "bob@example.test"
            form.MyDBDataSet.SendList.AddSendListRow(row)
            Click(form, form.btnSend, DialogResult.No)
            Assert.Contains("[NoRegist]", FormDriver.Mails("bob", row.MessageID).Single().MainText)
            form.Close()
        End Using
        Using saved As New MyDBDataSet()
            saved.LicenseList.ReadXml(path)
            Assert.Equal((1, "example.org"), (saved.LicenseList.Count, saved.LicenseList(0).DomainName))
        End Using
        StartTests.FirstStart()
    End Sub

    ''' <summary>ウインドウ's sizes (SizeChanged moves grpPop and txtLog from 1024 wide) and ヘルプ→バージョン情報.</summary>
    <Fact>
    Public Sub WindowAndHelpMenus()
        Using form As MainForm = StartTests.Start()
            For Each c In {(form.menuSize_1280_1024, 1280, 1024, 778, 29, 180, 205), (form.menuSize_800_600, 800, 600, 536, 180, 306, 79), (form.menuSize_1024_768, 1024, 768, 778, 29, 180, 205)}
                c.Item1.PerformClick()
                Application.DoEvents()
                Assert.Equal((c.Item2, c.Item3, FormWindowState.Normal), (form.Width, form.Height, form.WindowState))
                Assert.Equal((c.Item4, c.Item5, c.Item6, c.Item7), (form.grpPop.Left, form.grpPop.Top, form.txtLog.Top, form.txtLog.Height))
            Next
            Dim version As String = FormDriver.Answer(AddressOf form.menu_MessageBox_Version.PerformClick).Single()
            Assert.StartsWith("MailAttachBooster" & Environment.NewLine & "Version " & GetType(MainForm).Assembly.GetName().Version.ToString(), version)
            Assert.Contains("DRADETEC " & GetType(DRADETEC.Net.SmtpClient).Assembly.GetName().Version.ToString(), version)
            form.Close()
        End Using
    End Sub

    ''' <summary>cboSmtpAuth enables the account and the POP group; chkPopSSL sets 995, unticking asks for 110.</summary>
    <Fact>
    Public Sub LogonChoices()
        Using form As MainForm = StartTests.Start()
            For Each c In {("なし", False, False), ("CRAM-MD5", True, False), ("POP before SMTP", True, True)}
                form.cboSmtpAuth.SelectedItem = c.Item1
                Assert.Equal({c.Item2, c.Item2, c.Item3}, {form.txtSmtpAccount.Enabled, form.txtSmtpPassword.Enabled, form.grpPop.Enabled})
            Next
            form.txtPopPort.Text = "2110"
            Assert.Equal({"SSLを使わないPopポートは通常 110 番です。ポート番号を変更しますか？"}, FormDriver.Answer(Sub() form.chkPopSSL.Checked = False, DialogResult.No))
            Assert.Equal("2110", form.txtPopPort.Text)
            Assert.Empty(FormDriver.Answer(Sub() form.chkPopSSL.Checked = True))
            Assert.Equal("995", form.txtPopPort.Text)
            FormDriver.Answer(Sub() form.chkPopSSL.Checked = False, DialogResult.Yes)
            Assert.Equal("110", form.txtPopPort.Text)
            form.Close()
        End Using
        StartTests.FirstStart()
    End Sub

    ''' <summary>Each chooser opens at its box's path (My Documents for no file) and fills the box on OK.</summary>
    <Fact>
    Public Sub ChoosersFillTheirBoxes()
        Dim home As String = TestHome.Use()
        Dim oldFile As String = IO.Path.Combine(home, "old.txt"), newFile As String = IO.Path.Combine(home, "new.txt")
        Dim oldFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(home, "old")).FullName, newFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(home, "new")).FullName
        IO.File.WriteAllText(oldFile, "old") : IO.File.WriteAllText(newFile, "new")
        Using form As MainForm = StartTests.Start()
            Dim choosers As New List(Of (Button As String, Box As String, Old As String, Picked As String))
            For i As Integer = 0 To 9
                choosers.Add(("btnFile" & i, "txtFile" & i, oldFile, newFile))
                choosers.Add(("btnForFile" & i, "File" & i, oldFile, newFile))
            Next
            choosers.Add(("btnExportPath", "txtExportPath", oldFolder, newFolder))
            choosers.Add(("btnSettingPath", "txtSettingPath", oldFolder, newFolder))
            For Each c In choosers
                Dim box As Control = Shown(form, form.Controls.Find(c.Box, True).Single())
                box.Text = c.Old
                Assert.Equal(1, Click(form, form.Controls.Find(c.Button, True).Single(), c.Picked).Count)
                Assert.Equal((c.Button, c.Old, c.Picked), (c.Button, FormDriver.OpenedAt, box.Text))
            Next
            form.txtFile0.Text = ""
            Click(form, form.btnFile0, DialogResult.Cancel)
            Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), FormDriver.OpenedAt)
            form.Close()
        End Using
        StartTests.FirstStart()
    End Sub
End Class
