''' <summary>
''' Start (P1) and settings (P8): the form made and loaded as Sub Main does it, closed and made again.
''' </summary>
Public Class StartTests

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
    ''' P8: the next start finds the never-edited SMTP defaults and, through the setting folder
    ''' kept in the settings, the licence list the last close wrote.
    ''' </summary>
    <Fact>
    Public Sub RestartKeepsDefaultsAndLicenceList()
        TestHome.Use()
        Using first As New MainForm()
            first.Show()
            Application.DoEvents()
            first.MyDBDataSet.LicenseList.AddLicenseListRow("example.org", "not-a-code", Now, Now, "pc", "user")
            first.Close()
        End Using
        MailAttachBooster.My.MySettings.Default.Reload()
        Using second As New MainForm()
            second.Show()
            Application.DoEvents()
            Assert.Equal("smtp.gmail.com", second.txtSmtpServer.Text)
            Assert.Equal("465", second.txtSmtpPort.Text)
            Assert.Equal("PLAIN", second.cboSmtpAuth.Text)
            Assert.Equal(1, second.MyDBDataSet.LicenseList.Count)
            second.Close()
        End Using
    End Sub
End Class
