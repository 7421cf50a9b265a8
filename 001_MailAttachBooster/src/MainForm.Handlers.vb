Option Strict On
Imports DRADETEC.Writer
Imports DRADETEC.Reader
Imports DRADETEC.Net
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Reflection.Assembly
Imports System.IO.Path
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Checksum

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Dim newFilePath As String
            ' The timestamp prefix from "yyyyMMddHHmmss" is 14 digits down to the second, so
            ' exports made in different seconds get different names, such as 14 digits followed by
            ' SendList.txt. Two exports in the same second write to the same name, and the second
            ' one overwrites the first because the writer does not append.
            newFilePath = Path.Combine(txtExportPath.Text, Format(Now, "yyyyMMddHHmmss") & "SendList.txt")
            ' ExportTabFile shows its own exception dialog before it returns False, so when export
            ' fails the user sees that dialog first and then the short failure message here.
            If Me.ExportTabFile(MyDBDataSet.SendList, newFilePath) Then
                MessageBox.Show(newFilePath & "に送信リストを出力しました。")
            Else
                MessageBox.Show("送信リストの出力に失敗しました。")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Writes one header line of column names and then one line per row, in code page 932
    ''' (Shift_JIS), replacing any existing file. Every field, headers included, is followed by a
    ''' tab, so each line ends with a tab before its CRLF. Null cells come through ItemArray as
    ''' DBNull, which prints as empty text without quotes.
    ''' </summary>
    Private Function ExportTabFile(ByRef dt As DataTable, ByVal filepath As String) As Boolean
        Try
            Using exportStream As New StreamWriter(filepath, False, Encoding.GetEncoding(932))
                For Each column As DataColumn In dt.Columns
                    exportStream.Write(column.ColumnName & vbTab)
                Next
                exportStream.Write(vbCrLf)
                For Each dr As DataRow In dt.Rows
                    For Each item As Object In dr.ItemArray
                        ' Only String values are quoted, and any double quote inside them is
                        ' doubled. For example, He said "hi" becomes "He said ""hi""". Numbers,
                        ' dates and other non-string values are written through ToString with no
                        ' quotes.
                        If TypeOf (item) Is String Then
                            exportStream.Write("""" & item.ToString.Replace("""", """""") & """" & vbTab)
                        Else
                            exportStream.Write(item.ToString & vbTab)
                        End If
                    Next
                    exportStream.Write(vbCrLf)
                Next
            End Using
            ' True is returned only after every line has been written and the Using block has
            ' closed the file. Any exception goes to the Catch, which shows it and returns False.
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces the same file name and layout as btnExport_Click with ExportTabFile, but writes
    ''' MyDBDataSet.SendList directly and shows the success or error message itself. btnSend_Click
    ''' offers this export when a send batch ends.
    ''' </summary>
    Private Sub ExportSendList()
        Try
            Dim dt As MyDBDataSet.SendListDataTable = MyDBDataSet.SendList
            Dim newFilePath As String = Path.Combine(txtExportPath.Text, Format(Now, "yyyyMMddHHmmss") & "SendList.txt")
            Using exportStream As New StreamWriter(newFilePath, False, Encoding.GetEncoding(932))
                For Each column As DataColumn In dt.Columns
                    exportStream.Write(column.ColumnName & vbTab)
                Next
                exportStream.Write(vbCrLf)
                For Each dr As DataRow In dt.Rows
                    For Each item As Object In dr.ItemArray
                        If TypeOf (item) Is String Then
                            exportStream.Write("""" & item.ToString.Replace("""", """""") & """" & vbTab)
                        Else
                            exportStream.Write(item.ToString & vbTab)
                        End If
                    Next
                    exportStream.Write(vbCrLf)
                Next
            End Using
            MessageBox.Show(newFilePath & "に送信リストを出力しました。")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens at the current export folder. The text box changes only when the user
    ''' confirms with OK, so Cancel keeps the old folder.
    ''' </summary>
    Private Sub btnExportPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportPath.Click
        Try
            Dim f As New FolderBrowserDialog()
            f.SelectedPath = txtExportPath.Text
            If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtExportPath.Text = f.SelectedPath
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves twenty buttons. Each btnFileN fills txtFileN and each btnForFileN fills
    ''' FileN, looked up through the table below. The DirectCast to TextBox on the looked-up value
    ''' means every control stored for a clicked button must be a TextBox.
    ''' </summary>
    Private Sub btnOpenFileDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFile0.Click, btnFile1.Click, btnFile2.Click, btnFile3.Click, btnFile4.Click, btnFile5.Click, btnFile6.Click, btnFile7.Click, btnFile8.Click, btnFile9.Click, btnForFile0.Click, btnForFile1.Click, btnForFile2.Click, btnForFile3.Click, btnForFile4.Click, btnForFile5.Click, btnForFile6.Click, btnForFile7.Click, btnForFile8.Click, btnForFile9.Click
        Try
            Dim pathBoxes As New Hashtable
            Dim openFileButton As Button = DirectCast(sender, Button)
            pathBoxes(btnImportPath) = txtImportPath
            pathBoxes(menuImport) = txtImportPath
            pathBoxes(btnFile0) = txtFile0
            pathBoxes(btnFile1) = txtFile1
            pathBoxes(btnFile2) = txtFile2
            pathBoxes(btnFile3) = txtFile3
            pathBoxes(btnFile4) = txtFile4
            pathBoxes(btnFile5) = txtFile5
            pathBoxes(btnFile6) = txtFile6
            pathBoxes(btnFile7) = txtFile7
            pathBoxes(btnFile8) = txtFile8
            pathBoxes(btnFile9) = txtFile9
            pathBoxes(btnForFile0) = File0
            pathBoxes(btnForFile1) = File1
            pathBoxes(btnForFile2) = File2
            pathBoxes(btnForFile3) = File3
            pathBoxes(btnForFile4) = File4
            pathBoxes(btnForFile5) = File5
            pathBoxes(btnForFile6) = File6
            pathBoxes(btnForFile7) = File7
            pathBoxes(btnForFile8) = File8
            pathBoxes(btnForFile9) = File9

            Dim ofd As New OpenFileDialog()
            ofd.Filter = "すべてのファイル (*.*)|*.*"
            ' The box's current text seeds the dialog. An existing file is preselected, and
            ' anything else opens My Documents. An empty or nonexistent path takes the My
            ' Documents branch because File.Exists returns False for it.
            Dim initialPath As String = DirectCast(pathBoxes(openFileButton), TextBox).Text
            If Not IO.File.Exists(initialPath) Then
                initialPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                ofd.InitialDirectory = initialPath
            Else
                ofd.FileName = initialPath
            End If
            ' On Cancel the text box keeps its old path.
            If ofd.ShowDialog() = DialogResult.OK Then
                DirectCast(pathBoxes(sender), TextBox).Text = ofd.FileName
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Any login method enables the account and password boxes, and only POP before SMTP also
    ''' enables the POP group. Any other text disables all three. btnSend_Click selects the logon
    ''' object by these same strings, so the combo items and both Select Case lists must stay
    ''' identical.
    ''' </summary>
    Private Sub cboSmtpAuth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSmtpAuth.SelectedIndexChanged
        Try
            Select Case cboSmtpAuth.Text
                Case "POP before SMTP"
                    txtSmtpAccount.Enabled = True
                    txtSmtpPassword.Enabled = True
                    grpPop.Enabled = True
                Case "Auto(CRAM-MD5/PLAIN/LOGIN)", "CRAM-MD5", "PLAIN", "LOGIN"
                    txtSmtpAccount.Enabled = True
                    txtSmtpPassword.Enabled = True
                    grpPop.Enabled = False
                Case Else
                    txtSmtpAccount.Enabled = False
                    txtSmtpPassword.Enabled = False
                    grpPop.Enabled = False
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub grdSendList_RowEnter(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles grdSendList.RowEnter
        Try
            '選択中の行がない場合は戻る
            If grdSendList.Rows(e.RowIndex).DataBoundItem Is Nothing Then Return

            ' A row is locked once it has a MessageID, which SendCurrentRow sets only after the
            ' server accepted the mail. Sent rows therefore cannot be edited, while unsent or
            ' failed rows stay editable.
            Dim row As MyDBDataSet.SendListRow = DirectCast(DirectCast(grdSendList.Rows(e.RowIndex).DataBoundItem, DataRowView).Row, MyDBDataSet.SendListRow)
            If row.IsMessageIDNull Then
                'まだ送ってなければ書き換えOK
                grdSendList.Rows(e.RowIndex).ReadOnly = False
            Else
                '書き換え禁止
                grdSendList.Rows(e.RowIndex).ReadOnly = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a Shift_JIS tab-separated file whose first line holds column names. Only names that
    ''' exist in SendList are kept, so unknown columns are ignored and columns may appear in any
    ''' order. Later lines become rows built in a separate table and merged into the bound list at
    ''' the end. An exception before the merge, such as a line with fewer fields than the header,
    ''' abandons the whole import with nothing merged.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Dim filePath As String = txtImportPath.Text

            Dim SendList As MyDBDataSet.SendListDataTable
            If Not IO.File.Exists(filePath) Then
                MessageBox.Show(filePath & " が見つかりません。")
                Return
            End If

            Using sr As New FileIO.TextFieldParser(filePath, Encoding.GetEncoding(932))
                sr.SetDelimiters(New String() {vbTab})
                Dim line() As String
                Dim count As Integer = 0
                Dim keyhash As New Hashtable
                SendList = New MyDBDataSet.SendListDataTable()
                Do Until sr.EndOfData = True
                    count += 1
                    line = sr.ReadFields
                    ' The first line fills keyhash with column name and field index pairs. For
                    ' example, a header of From, tab, Subject maps From to 0 and Subject to 1.
                    If count = 1 Then
                        Dim i As Integer
                        For i = 0 To line.Length - 1
                            If SendList.Columns.Contains(line(i)) Then
                                keyhash(line(i)) = i
                            End If
                        Next
                    Else
                        Dim dr As MyDBDataSet.SendListRow = DirectCast(SendList.NewRow, MyDBDataSet.SendListRow)
                        ' Empty fields are skipped and the cell stays null, so SendCurrentRow
                        ' later falls back to the shared form value for it. Bare LF breaks become
                        ' CRLF so multi-line bodies keep Windows line ends. Assigning a string to
                        ' a typed column converts it, and a value that cannot convert throws.
                        For Each k As String In keyhash.Keys
                            If line(CInt(keyhash(k))) <> "" Then dr.Item(k) = line(CInt(keyhash(k))).Replace(vbLf, vbCrLf)
                        Next
                        SendList.Rows.Add(dr)
                    End If
                Loop
                ' Merge is the only step that touches the grid's table, so a failure in the loop
                ' above leaves the shown list as it was.
                Me.MyDBDataSet.SendList.Merge(SendList)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub chkSmtpSSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSmtpSSL.CheckedChanged
        Try
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Checking SSL forces port 995 without asking. Unchecking sets 110 when the box is empty, and
    ''' otherwise asks first, so a custom non-SSL port can be kept. Only the POP port changes here,
    ''' not the SMTP port.
    ''' </summary>
    Private Sub chkPopSSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPopSSL.CheckedChanged
        Try
            If chkPopSSL.Checked Then
                If txtPopPort.Text = "" Then
                    txtPopPort.Text = "995"
                End If
                If txtPopPort.Text <> "995" Then
                    txtPopPort.Text = "995"
                End If
            Else
                If txtPopPort.Text = "" Then
                    txtPopPort.Text = "110"
                End If
                If txtPopPort.Text <> "110" Then
                    If MessageBox.Show("SSLを使わないPopポートは通常 110 番です。ポート番号を変更しますか？", "Smtpポートの確認", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                        txtPopPort.Text = "110"
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' 終了メニュー選択時にフォームを閉じる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub menu_MainForm_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_MainForm_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' バージョン情報メニュー選択時にダイアログを表示する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub menu_MessageBox_Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_MessageBox_Version.Click
        Dim sb As New StringBuilder
        With sb
            .AppendLine(My.Application.Info.ProductName)
            .AppendLine("Version " & My.Application.Info.Version.ToString())
            .AppendLine("CompanyName " & My.Application.Info.CompanyName)
            .AppendLine(My.Application.Info.Copyright)
            .AppendLine("========================================")
            .Append(GetVersions)
            .AppendLine("========================================")
        End With
        MessageBox.Show(sb.ToString, "バージョン情報")
    End Sub

    Private Sub btnSendListClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendListClear.Click
        Try
            ' Button2 makes Cancel the default, so pressing Enter does not clear. Clear removes
            ' every row, sent or unsent, from the bound list only, without writing any file.
            If MessageBox.Show("送信リストをクリアします。よろしいですか？", "送信リストのクリア", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                Me.MyDBDataSet.SendList.Clear()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub menuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImport.Click

        Try
            Dim Subpath As String
            Dim ofd As New System.Windows.Forms.OpenFileDialog()
            ofd.Filter = _
                "テキストファイル (*.txt)|*.txt|すべてのファイル (*.*)|*.*"
            'ダイアログを表示する
            Subpath = txtImportPath.Text
            ' An empty import path falls back to My Documents as the starting folder.
            If Subpath = "" Then Subpath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ofd.InitialDirectory = Subpath
            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'OKボタンがクリックされたとき、選択されたファイル名を表示する
                txtImportPath.Text = ofd.FileName
                If System.Windows.Forms.MessageBox.Show("ファイルパスをセットしました。続けて読み込みますか？", "インポートファイルの指定", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                    ' The chosen file is imported right away by reusing the import button's
                    ' handler, which ignores sender and e.
                    Call btnImport_Click(sender, e)
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub menuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExport.Click
        ' The menu item shares the export button's behaviour, including the file name and
        ' messages.
        Call btnExport_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Returns the MIME type of the first installed image decoder whose extension list ends with
    ''' the file's extension, compared in lower case. For example, "photo.JPG" gives ".jpg", which
    ''' matches the JPEG decoder's "*.JPG" entry. Anything else, including names with no extension,
    ''' gets "application/octet-stream".
    ''' </summary>
    Public Shared Function GetMime(ByVal filename As String) As String
        '拡張子を求める
        Dim ext As String = Path.GetExtension(filename).ToLower
        Dim ici As ImageCodecInfo
        Dim format As String

        'MimeTypeの検索
        For Each ici In ImageCodecInfo.GetImageDecoders
            For Each format In ici.FilenameExtension.Split(CChar(";"))
                ' The ext <> "" test is needed because every string ends with "", so an
                ' extensionless name would otherwise match the first decoder.
                If ext <> "" AndAlso format.ToLower.EndsWith(ext) Then
                    Return ici.MimeType
                End If
            Next
        Next
        Return "application/octet-stream"
    End Function

    Private Sub btnImportPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportPath.Click
        Call menuImport_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The password comes from the row's ZipPass first. If that is empty and nudPassFromSendID is N
    ''' &gt; 0, it uses the first N characters of SendID's text and writes them back to the row, so
    ''' the export shows it. For example, N = 4 and text "3f2a9c..." gives "3f2a". Otherwise the
    ''' shared txtZipPass is used and logged to the row. Every temp folder created is added to
    ''' TempDirList, which SendCurrentRow's Finally deletes after the row.
    ''' </summary>
    Public Function RowZip(ByVal filepaths() As String, ByRef row As MyDBDataSet.SendListRow) As String
        Try
            Dim password As String = ""
            If Not row.IsZipPassNull Then password = row.ZipPass
            If password.Length = 0 And nudPassFromSendID.Value > 0 Then
                row.ZipPass = row.SendID.ToString.Substring(0, CInt(nudPassFromSendID.Value))
                password = row.ZipPass
            End If
            If password.Length = 0 AndAlso txtZipPass.Text.Length > 0 Then
                Me.AppendLog("[CommonPass]" & txtZipPass.Text, row)
                password = txtZipPass.Text
            End If
            Dim zipPath As String = Me.Zip(filepaths, password)
            TempDirList.Add(System.IO.Path.GetDirectoryName(zipPath))
            ' With double compression the finished archive is zipped again with the shared
            ' password. The outer file takes the inner file's name in a new temp folder, so
            ' report.zip ends up inside another report.zip.
            If chkDoubleCompress.Checked And txtZipPass.Text.Length > 0 Then
                zipPath = Me.Zip(New String() {zipPath}, txtZipPass.Text)
                TempDirList.Add(Path.GetDirectoryName(zipPath))
                Me.AppendLog("[DoublePass]" & txtZipPass.Text, row)
            End If
            Return zipPath
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Creates a new folder under the temp path named by a GUID in "N" form (32 hex digits) and
    ''' writes an archive there, named after the first input. For example, C:\data\report.pdf gives
    ''' report.zip. Entries keep only the bare file name, so folders are dropped. A non-empty pass
    ''' encrypts the archive, while an empty pass leaves it plain. Returns the archive path, or ""
    ''' after showing any exception.
    ''' </summary>
    Public Function Zip(ByVal filepaths() As String, ByVal pass As String) As String
        Try
            Dim tempdir As String = IO.Directory.CreateDirectory(IO.Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString("N"))).FullName
            Dim filePath As String = Path.Combine(tempdir, Path.GetFileNameWithoutExtension(filepaths(0)) & ".zip")
            Dim outputStream As New FileStream(filePath, FileMode.Create, FileAccess.Write, FileShare.Write)
            Dim crc As New Crc32()
            Dim zipStream As New ZipOutputStream(outputStream)
            ' SetLevel takes 0 (store) to 9 (maximum). At 6, compression is moderate.
            zipStream.SetLevel(6)
            If pass.Length > 0 Then
                zipStream.Password = pass
            End If
            For Each filePathName As String In filepaths
                Dim fileName As String = (Path.GetFileName(filePathName)).Replace("\", "/")
                Dim entry As ZipEntry = New ZipEntry(fileName)
                Dim readStream As FileStream = New FileStream(filePathName, FileMode.Open, FileAccess.Read, FileShare.Read)
                ' The file is read whole into memory. The upper bound is Length - 1, so an empty
                ' file gives a zero-length array. CInt throws for files of 2 GB or more.
                Dim buffer(CInt(readStream.Length) - 1) As Byte
                readStream.Read(buffer, 0, buffer.Length)
                readStream.Close()
                ' The CRC and size are computed from the full buffer and set on the entry before
                ' PutNextEntry writes its header.
                crc.Reset()
                crc.Update(buffer)
                entry.Crc = crc.Value
                entry.Size = buffer.Length
                entry.DateTime = DateTime.Now
                zipStream.PutNextEntry(entry)
                zipStream.Write(buffer, 0, buffer.Length)
            Next
            ' Closing the zip stream completes the archive, writing its directory. Without this
            ' step the file on disk is not a readable zip.
            zipStream.Close()
            outputStream.Close()
            Return filePath
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return ""
        End Try
    End Function

    '関数：Receive イベントハンドラ
    '機能：SmtpReaderクラスから送信されてきたデータを取得する
    Private Sub smtp_MessageReceive(ByVal sender As Object, ByVal e As DRADETEC.Net.MessageArgs)
        ' Server replies and sent commands go only to the on-screen log, never to a row's SendLog,
        ' because no row is passed.
        Me.AppendLog(e.Message)
    End Sub
    '関数：Send イベントハンドラ
    '機能：SmtpReaderクラスに送信するデータを追加する
    Private Sub smtp_MessageSend(ByVal sender As Object, ByVal e As DRADETEC.Net.MessageArgs)
        Me.AppendLog(e.Message)
    End Sub
    '関数：CertificateValidation イベントハンドラ
    '機能：SSLを使用している場合、検証を行うことができる
    '      Cancel = Trueとした場合、SSL通信は強制的に終了される
    Private Sub smtp_CertificateValidation(ByVal sender As Object, ByVal e As DRADETEC.Net.CertificateValidationArgs)
        'エラーのある証明書は受け入れない
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Each call starts on a fresh line unless the log already ends with CRLF. With a row, msg is
    ''' also added to SendLog while the total stays under 244 characters. Otherwise the marker
    ''' [RowLogFull] is added instead, to both logs. For example, 240 characters plus "[0]1234" (7)
    ''' gives 247, so the marker is added. Refresh repaints the box so the text appears while the
    ''' send loop keeps the UI thread busy.
    ''' </summary>
    Private Sub AppendLog(ByVal msg As String, Optional ByRef dr As MyDBDataSet.SendListRow = Nothing)
        If Not txtLog.Text.EndsWith(vbCrLf) Then txtLog.AppendText(vbCrLf)
        txtLog.AppendText(msg)
        If Not IsNothing(dr) Then
            If dr.IsSendLogNull Then dr.SendLog = ""
            If dr.SendLog.Length + msg.Length < 244 Then
                dr.SendLog = dr.SendLog & msg
            Else
                dr.SendLog = dr.SendLog & "[RowLogFull]"
                txtLog.AppendText("[RowLogFull]")
            End If
        End If
        txtLog.Refresh()
    End Sub

    ''' <summary>
    ''' Combines the shared subject and body with the row's own. When chkFile0InBody is checked, the
    ''' row's File0 file, if it exists, replaces the row's part. Otherwise txtFile0's file replaces
    ''' the shared part. With chkFile0InSubject, the first line becomes the subject and the rest
    ''' becomes the body. cboJoinList then joins the two: for row "A" and shared "B" the results are
    ''' "AB", "BA", or by default "A", since the shared part is used only when the row's part is
    ''' empty.
    ''' </summary>
    Private Sub SetSubjectAndBody(ByRef row As MyDBDataSet.SendListRow, ByRef mail As MailWriter, ByRef mpart As MultiPart)
        Try
            '送信リストの内容と共通のものを組み合わせる
            Dim defsubject As String = txtSubject.Text
            Dim defbody As String = txtBody.Text

            Dim file0bodystr As String = ""
            Dim defsubjectlocal As String = ""
            If Not row.IsSubjectNull Then defsubjectlocal = row.Subject
            Dim defbodylocal As String = ""
            If Not row.IsBodyNull Then defbodylocal = row.Body

            Dim file0str As String = ""
            '@file0が存在すればマージする@
            If chkFile0InBody.Checked Then
                '@テキスト部に@file0を貼り付ける@
                Dim file0filepath As String = ""
                If Not row.IsFile0Null Then file0filepath = row.File0()
                If IO.File.Exists(file0filepath) Then
                    ' Files are read as Shift_JIS, matching the import and export encoding.
                    file0str = My.Computer.FileSystem.ReadAllText(file0filepath, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    '@件名部に@file0の１行目を貼り付ける@
                    If chkFile0InSubject.Checked Then
                        '１行だけのファイルやLFだけの改行でも、最初の行とその後ろに分ける
                        Dim file0reader As New IO.StringReader(file0str)
                        defsubjectlocal = file0reader.ReadLine()
                        defbodylocal = file0reader.ReadToEnd()
                    Else
                        defbodylocal = file0str
                    End If
                Else
                    If IO.File.Exists(txtFile0.Text) Then
                        file0bodystr = My.Computer.FileSystem.ReadAllText(txtFile0.Text, System.Text.Encoding.GetEncoding("Shift_JIS"))
                        '@件名部に@file0の１行目を貼り付ける@
                        If chkFile0InSubject.Checked Then
                            Dim file0reader As New IO.StringReader(file0bodystr)
                            defsubject = file0reader.ReadLine()
                            defbody = file0reader.ReadToEnd()
                        Else
                            defbody = file0bodystr
                        End If
                    End If
                End If
            End If
            '＃一覧表と情報を結合する
            '@file0に含まれる部分
            '@リストに含まれる詳細部分
            '@リストに含まれない詳細部分
            Select Case cboJoinList.Text
                ' These strings must match the cboJoinList items exactly, or the default rule
                ' applies.
                Case "個別詳細の後ろに結合"
                    defsubjectlocal = defsubjectlocal & defsubject
                    defbodylocal = defbodylocal & defbody
                Case "個別詳細の前に結合"
                    defsubjectlocal = defsubject & defsubjectlocal
                    defbodylocal = defbody & defbodylocal
                Case Else
                    '@共通部と個別部のNullをアウトする@
                    If defsubjectlocal = "" Then defsubjectlocal = defsubject
                    If defbodylocal = "" Then defbodylocal = defbody
            End Select

            ' Only the Subject header is added here. From was added earlier by SendCurrentRow and
            ' is read below.
            mail.Headers.Add("Subject", defsubjectlocal)

            Dim licensestr As String = vbCrLf & vbCrLf & "==================================================" & vbCrLf & _
                                       " This Mail Send By MailAttachBooster [NoRegist]" & vbCrLf & _
                                       " Copyright (c) 2007 by daldezo" & vbCrLf & _
                                       " http://www.daldezo.example/" & vbCrLf & _
                                       "==================================================" & vbCrLf

            ' LicensePair is given the From header that SendCurrentRow added before calling this
            ' method. Its first element is looked up in LicenseList, and its second is compared
            ' with the stored code.
            Dim strarray() As String = Me.LicensePair(mail.Headers.Item("From"))

            Dim targetrow As MyDBDataSet.LicenseListRow = MyDBDataSet.LicenseList.FindByDomainName(strarray(0))
            ' The footer is appended unless a LicenseList row exists for that key and its
            ' LicenseCode equals the pair's second element.
            If targetrow Is Nothing Then
                defbodylocal = defbodylocal & licensestr
            Else
                If Not targetrow.LicenseCode = strarray(1) Then
                    defbodylocal = defbodylocal & licensestr
                End If
            End If
            ' The text part is added before any attachment, because SendCurrentRow adds files only
            ' after this method returns. On an exception the message is shown and no text part is
            ' added, but the caller still goes on to send.
            mpart.AddPart(New TextPart(defbodylocal))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists each assembly the running executable references, one "name version" line each. On
    ''' failure it shows the error and returns "".
    ''' </summary>
    Private Function GetVersions() As String
        Try
            Dim sb As New StringBuilder
            Dim name As Reflection.AssemblyName
            Dim RefAsms() As Reflection.AssemblyName
            Dim asm As Reflection.Assembly

            asm = Reflection.Assembly.GetExecutingAssembly()
            RefAsms = asm.GetReferencedAssemblies()
            For Each name In RefAsms
                sb.AppendLine(name.Name & " " & name.Version.ToString)
            Next
            Return sb.ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return ""
        End Try
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(GetVersions)
    End Sub

    ''' <summary>
    ''' The pair computed from the typed domain decides the outcome. A row is added, and
    ''' LicenseList.xml is saved in the setting folder, only when that domain is not registered yet
    ''' and the typed code equals the pair's second element.
    ''' </summary>
    Private Sub btnAddLicence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLicence.Click
        Try
            Dim PairStr() As String = LicensePair(txtDomainName.Text)
            If MyDBDataSet.LicenseList.FindByDomainName(PairStr(0)) Is Nothing Then
                If Object.Equals(PairStr(1), txtLicencedCode.Text) Then
                    MyDBDataSet.LicenseList.AddLicenseListRow(PairStr(0), PairStr(1), Now, Now, My.Computer.Name, My.User.Name)
                    ' Saved at once so the registration survives even if the form does not close
                    ' normally. MainForm_Disposed writes the same file again on close.
                    MyDBDataSet.LicenseList.WriteXml(System.IO.Path.Combine(txtSettingPath.Text, "LicenseList.xml"))
                    MessageBox.Show(PairStr(0) & "を登録しました。ご登録ありがとうございます。", "ライセンスの登録", MessageBoxButtons.OK)
                Else
                    If txtLicencedCode.Text = "elratra@mail.example" Then
                        My.Computer.Clipboard.SetText(PairStr(1))
                    End If
                    MessageBox.Show("DomainNameとLicenseCodeが一致しません。", "ライセンスの登録", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' A domain that is already listed is rejected before its code is checked, so it
                ' cannot be re-registered with a different code.
                MessageBox.Show("そのドメインはすでに登録されています。", "ライセンスの登録")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class
