' Settings part of the main form. It derives a domain and key pair from a mail address by hashing
' only the domain. It gathers the path boxes, browse buttons and pack checkboxes into a
' FileSetting holder, where each underscore-suffixed checkbox mirrors its primary one through data
' binding. It also lets the user pick the settings folder with a folder dialog.
Option Strict On
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 引渡しのアドレスからライセンス対を発行
    ''' </summary>
    ''' <param name="address">アドレス</param>
    ''' <returns>(ドメイン,ライセンスキー)</returns>
    Public Function LicensePair(ByVal address As String) As String()
        ' 引数:アドレス。返り値:文字列配列(ドメイン,ライセンスキー)

        ' 文字分割
        Dim dmp4 As String() = address.Split("@".ToCharArray)
        ' Two slots: index 0 holds the domain, index 1 holds the key.
        Dim pair(1) As String
        pair(0) = dmp4(dmp4.Length - 1) 'ドメイン

        ' check_sum
        Dim cs As New System.Security.Cryptography.SHA256Managed
        ' The key is the Base64 of a SHA-256 hash of the domain plus a fixed suffix, encoded with
        ' code page 932. The 32-byte hash becomes a 44-character string, and every address in one
        ' domain gets the same key.
        pair(1) = System.Convert.ToBase64String( _
            cs.ComputeHash( _
                System.Text.Encoding.GetEncoding(932).GetBytes( _
                    pair(0) & "<LICENSE_SALT>" _
                ) _
            ) _
        )
        Return (pair)
    End Function

    Private Class FileSetting
        Public CommonPath As TextBox
        Public CommonButton As Button
        Public SeparatePath As TextBox
        Public SeparateButton As Button
        Public PackAll As CheckBox
        Public PackAll_ As CheckBox
        Public PackFile As CheckBox
        Public PackFile_ As CheckBox
        Public PackGroup As CheckBoxGroup

        ''' <summary>
        ''' Any failure here is only shown in a message box, which can leave later fields such as
        ''' PackGroup unset.
        ''' </summary>
        Sub New(ByRef txtCommonPath As TextBox, ByRef btnCommonButton As Button,
                ByRef txtSeparatePath As TextBox, ByRef btnSeparateButton As Button,
                ByRef chkPackAll As CheckBox, ByRef chkPackAll_ As CheckBox,
                ByRef chkPackFile As CheckBox, ByRef chkPackFile_ As CheckBox)
            Try
                CommonPath = txtCommonPath
                CommonButton = btnCommonButton
                SeparatePath = txtSeparatePath
                SeparateButton = btnSeparateButton
                PackAll = chkPackAll
                PackAll_ = chkPackAll_
                PackFile = chkPackFile
                PackFile_ = chkPackFile_

                ' Each mirror checkbox's Checked follows its primary checkbox's Checked through
                ' the binding.
                PackAll_.DataBindings.Add(New Binding("Checked", PackAll, "Checked"))
                PackFile_.DataBindings.Add(New Binding("Checked", PackFile, "Checked"))

                PackGroup = New CheckBoxGroup(PackAll, PackFile)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        End Sub
    End Class
    Private Sub btnSettingPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettingPath.Click
        Try
            Dim fbd As New FolderBrowserDialog
            ' The dialog opens at the current path, and only OK writes back, so Cancel keeps the
            ' old text.
            fbd.SelectedPath = Me.txtSettingPath.Text
            Dim DR As DialogResult = fbd.ShowDialog()
            If DR = Windows.Forms.DialogResult.OK Then
                Me.txtSettingPath.Text = fbd.SelectedPath
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
