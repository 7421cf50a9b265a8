Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grdSendList = New System.Windows.Forms.DataGridView
        Me.SendListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MyDBDataSet = New MailAttachBooster.MyDBDataSet
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuImport = New System.Windows.Forms.ToolStripMenuItem
        Me.menuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.menu_MainForm_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.切り取りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.貼り付けToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.検索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.置換ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.列の非表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menu_ColumVisible_SendState = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_MessageID = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_SendID = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_To = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_Bcc = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_From = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_ReplyTo = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_Subject = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_Body = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File0 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File2 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File3 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File4 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File5 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File6 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File7 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File8 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_File9 = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_ColumVisible_SendLog = New System.Windows.Forms.ToolStripMenuItem
        Me.ツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ウインドウToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSize_800_600 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSize_1024_768 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuSize_1280_1024 = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_MessageBox_Version = New System.Windows.Forms.ToolStripMenuItem
        Me.chkBccBackup = New System.Windows.Forms.CheckBox
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtBcc = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtCc = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSmtpPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPopPassword = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.grpSmtp = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.cboSmtpAuth = New System.Windows.Forms.ComboBox
        Me.txtSmtpServer = New System.Windows.Forms.TextBox
        Me.chkSmtpSSL = New System.Windows.Forms.CheckBox
        Me.txtSmtpAccount = New System.Windows.Forms.TextBox
        Me.txtSmtpPort = New System.Windows.Forms.TextBox
        Me.grpPop = New System.Windows.Forms.GroupBox
        Me.chkPopAuth = New System.Windows.Forms.CheckBox
        Me.txtPopPort = New System.Windows.Forms.TextBox
        Me.txtPopServer = New System.Windows.Forms.TextBox
        Me.txtPopAccount = New System.Windows.Forms.TextBox
        Me.chkPopSSL = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cboJoinList = New System.Windows.Forms.ComboBox
        Me.chkFile0InSubject = New System.Windows.Forms.CheckBox
        Me.chkFile0InBody = New System.Windows.Forms.CheckBox
        Me.txtFrom = New System.Windows.Forms.TextBox
        Me.txtReplyTo = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.nudPassFromSendID = New System.Windows.Forms.NumericUpDown
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.chkDoubleCompress = New System.Windows.Forms.CheckBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.txtZipPass = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.chkPackAll9 = New System.Windows.Forms.CheckBox
        Me.chkPackFile9 = New System.Windows.Forms.CheckBox
        Me.chkPackAll8 = New System.Windows.Forms.CheckBox
        Me.chkPackFile8 = New System.Windows.Forms.CheckBox
        Me.chkPackAll7 = New System.Windows.Forms.CheckBox
        Me.chkPackFile7 = New System.Windows.Forms.CheckBox
        Me.chkPackAll6 = New System.Windows.Forms.CheckBox
        Me.chkPackFile6 = New System.Windows.Forms.CheckBox
        Me.chkPackAll5 = New System.Windows.Forms.CheckBox
        Me.chkPackFile5 = New System.Windows.Forms.CheckBox
        Me.chkPackAll4 = New System.Windows.Forms.CheckBox
        Me.chkPackFile4 = New System.Windows.Forms.CheckBox
        Me.chkPackAll3 = New System.Windows.Forms.CheckBox
        Me.chkPackFile3 = New System.Windows.Forms.CheckBox
        Me.chkPackAll2 = New System.Windows.Forms.CheckBox
        Me.chkPackFile2 = New System.Windows.Forms.CheckBox
        Me.chkPackAll1 = New System.Windows.Forms.CheckBox
        Me.chkPackFile1 = New System.Windows.Forms.CheckBox
        Me.chkPackAll0 = New System.Windows.Forms.CheckBox
        Me.chkPackFile0 = New System.Windows.Forms.CheckBox
        Me.btnFile9 = New System.Windows.Forms.Button
        Me.btnFile8 = New System.Windows.Forms.Button
        Me.btnFile7 = New System.Windows.Forms.Button
        Me.btnFile6 = New System.Windows.Forms.Button
        Me.btnFile5 = New System.Windows.Forms.Button
        Me.btnFile4 = New System.Windows.Forms.Button
        Me.btnFile3 = New System.Windows.Forms.Button
        Me.btnFile2 = New System.Windows.Forms.Button
        Me.btnFile1 = New System.Windows.Forms.Button
        Me.btnFile0 = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtFile9 = New System.Windows.Forms.TextBox
        Me.txtFile8 = New System.Windows.Forms.TextBox
        Me.txtFile7 = New System.Windows.Forms.TextBox
        Me.txtFile6 = New System.Windows.Forms.TextBox
        Me.txtFile5 = New System.Windows.Forms.TextBox
        Me.txtFile4 = New System.Windows.Forms.TextBox
        Me.txtFile3 = New System.Windows.Forms.TextBox
        Me.txtFile2 = New System.Windows.Forms.TextBox
        Me.txtFile1 = New System.Windows.Forms.TextBox
        Me.txtFile0 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.SendID = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Body = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Subject = New System.Windows.Forms.TextBox
        Me.Bcc = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.From = New System.Windows.Forms.TextBox
        Me.ReplyTo = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me._To = New System.Windows.Forms.TextBox
        Me.Cc = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label59 = New System.Windows.Forms.Label
        Me.ZipPass = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.chkPackAll9_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile9_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll8_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile8_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll7_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile7_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll6_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile6_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll5_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile5_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll4_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile4_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll3_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile3_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll2_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile2_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll1_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile1_ = New System.Windows.Forms.CheckBox
        Me.chkPackAll0_ = New System.Windows.Forms.CheckBox
        Me.chkPackFile0_ = New System.Windows.Forms.CheckBox
        Me.btnForFile9 = New System.Windows.Forms.Button
        Me.btnForFile8 = New System.Windows.Forms.Button
        Me.btnForFile7 = New System.Windows.Forms.Button
        Me.btnForFile6 = New System.Windows.Forms.Button
        Me.btnForFile5 = New System.Windows.Forms.Button
        Me.btnForFile4 = New System.Windows.Forms.Button
        Me.btnForFile3 = New System.Windows.Forms.Button
        Me.btnForFile2 = New System.Windows.Forms.Button
        Me.btnForFile1 = New System.Windows.Forms.Button
        Me.btnForFile0 = New System.Windows.Forms.Button
        Me.SendID2 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.File9 = New System.Windows.Forms.TextBox
        Me.File8 = New System.Windows.Forms.TextBox
        Me.File7 = New System.Windows.Forms.TextBox
        Me.File6 = New System.Windows.Forms.TextBox
        Me.File5 = New System.Windows.Forms.TextBox
        Me.File4 = New System.Windows.Forms.TextBox
        Me.File3 = New System.Windows.Forms.TextBox
        Me.File2 = New System.Windows.Forms.TextBox
        Me.File1 = New System.Windows.Forms.TextBox
        Me.File0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me._To2 = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.SendState = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.SendID3 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.SendLog = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me._To3 = New System.Windows.Forms.TextBox
        Me.MessageID = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label63 = New System.Windows.Forms.Label
        Me.txtDomainName = New System.Windows.Forms.TextBox
        Me.btnSettingPath = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtSettingPath = New System.Windows.Forms.TextBox
        Me.LicenseListDataGridView = New System.Windows.Forms.DataGridView
        Me.DomainNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LicenseCodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InsertDTDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdateDTDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComputerNameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UserNameDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LicenseListBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAddLicence = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtLicencedCode = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnSendListClear = New System.Windows.Forms.Button
        Me.btnImportPath = New System.Windows.Forms.Button
        Me.txtImportPath = New System.Windows.Forms.TextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnExportPath = New System.Windows.Forms.Button
        Me.Label53 = New System.Windows.Forms.Label
        Me.txtExportPath = New System.Windows.Forms.TextBox
        Me.SendListTableAdapter = New MailAttachBooster.MyDBDataSetTableAdapters.SendListTableAdapter
        Me.LicenseListTableAdapter = New MailAttachBooster.MyDBDataSetTableAdapters.LicenseListTableAdapter
        Me.StateSendDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.MessageIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SendIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BccDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FromDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReplyToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubjectDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BodyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File6DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File7DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File8DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.File9DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateCCDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateBccDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFromDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateReplyToDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateSubjectDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateBodyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile6DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile7DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile8DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StateFile9DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ImportPathDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InsertDTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdateDTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComputerNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UserNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SendLogDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdSendList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SendListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyDBDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        Me.grpSmtp.SuspendLayout()
        Me.grpPop.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.nudPassFromSendID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.LicenseListDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LicenseListBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdSendList
        '
        Me.grdSendList.AllowUserToAddRows = False
        Me.grdSendList.AllowUserToOrderColumns = True
        Me.grdSendList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdSendList.AutoGenerateColumns = False
        Me.grdSendList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdSendList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StateSendDataGridViewTextBoxColumn, Me.MessageIDDataGridViewTextBoxColumn, Me.SendIDDataGridViewTextBoxColumn, Me.ToDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn1, Me.BccDataGridViewTextBoxColumn, Me.FromDataGridViewTextBoxColumn, Me.ReplyToDataGridViewTextBoxColumn, Me.SubjectDataGridViewTextBoxColumn, Me.BodyDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumn3, Me.File0DataGridViewTextBoxColumn, Me.File1DataGridViewTextBoxColumn, Me.File2DataGridViewTextBoxColumn, Me.File3DataGridViewTextBoxColumn, Me.File4DataGridViewTextBoxColumn, Me.File5DataGridViewTextBoxColumn, Me.File6DataGridViewTextBoxColumn, Me.File7DataGridViewTextBoxColumn, Me.File8DataGridViewTextBoxColumn, Me.File9DataGridViewTextBoxColumn, Me.StateToDataGridViewTextBoxColumn, Me.StateCCDataGridViewTextBoxColumn, Me.StateBccDataGridViewTextBoxColumn, Me.StateFromDataGridViewTextBoxColumn, Me.StateReplyToDataGridViewTextBoxColumn, Me.StateSubjectDataGridViewTextBoxColumn, Me.StateBodyDataGridViewTextBoxColumn, Me.StateFile0DataGridViewTextBoxColumn, Me.StateFile1DataGridViewTextBoxColumn, Me.StateFile2DataGridViewTextBoxColumn, Me.StateFile3DataGridViewTextBoxColumn, Me.StateFile4DataGridViewTextBoxColumn, Me.StateFile5DataGridViewTextBoxColumn, Me.StateFile6DataGridViewTextBoxColumn, Me.StateFile7DataGridViewTextBoxColumn, Me.StateFile8DataGridViewTextBoxColumn, Me.StateFile9DataGridViewTextBoxColumn, Me.ImportPathDataGridViewTextBoxColumn, Me.InsertDTDataGridViewTextBoxColumn, Me.UpdateDTDataGridViewTextBoxColumn, Me.ComputerNameDataGridViewTextBoxColumn, Me.UserNameDataGridViewTextBoxColumn, Me.SendLogDataGridViewTextBoxColumn})
        Me.grdSendList.DataSource = Me.SendListBindingSource
        Me.grdSendList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSendList.Location = New System.Drawing.Point(6, 47)
        Me.grdSendList.Name = "grdSendList"
        Me.grdSendList.RowTemplate.Height = 21
        Me.grdSendList.Size = New System.Drawing.Size(779, 73)
        Me.grdSendList.StandardTab = True
        Me.grdSendList.TabIndex = 3
        '
        'SendListBindingSource
        '
        Me.SendListBindingSource.DataMember = "SendList"
        Me.SendListBindingSource.DataSource = Me.MyDBDataSet
        '
        'MyDBDataSet
        '
        Me.MyDBDataSet.DataSetName = "MyDBDataSet"
        Me.MyDBDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Location = New System.Drawing.Point(700, 525)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(80, 23)
        Me.btnSend.TabIndex = 12
        Me.btnSend.Text = "送信"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Location = New System.Drawing.Point(601, 18)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(92, 23)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "送信リスト読込"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.編集ToolStripMenuItem, Me.表示ToolStripMenuItem, Me.ツールToolStripMenuItem, Me.ウインドウToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuImport, Me.menuExport, Me.ToolStripSeparator2, Me.menu_MainForm_Close})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        'menuImport
        '
        Me.menuImport.Name = "menuImport"
        Me.menuImport.Size = New System.Drawing.Size(182, 22)
        Me.menuImport.Text = "送信リストのインポート"
        '
        'menuExport
        '
        Me.menuExport.Name = "menuExport"
        Me.menuExport.Size = New System.Drawing.Size(182, 22)
        Me.menuExport.Text = "送信リストのエクスポート"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(179, 6)
        '
        'menu_MainForm_Close
        '
        Me.menu_MainForm_Close.Name = "menu_MainForm_Close"
        Me.menu_MainForm_Close.Size = New System.Drawing.Size(182, 22)
        Me.menu_MainForm_Close.Text = "閉じる"
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.切り取りToolStripMenuItem, Me.コピーToolStripMenuItem, Me.貼り付けToolStripMenuItem, Me.削除ToolStripMenuItem, Me.検索ToolStripMenuItem, Me.置換ToolStripMenuItem})
        Me.編集ToolStripMenuItem.Enabled = False
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.編集ToolStripMenuItem.Text = "編集"
        '
        '切り取りToolStripMenuItem
        '
        Me.切り取りToolStripMenuItem.Name = "切り取りToolStripMenuItem"
        Me.切り取りToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.切り取りToolStripMenuItem.Text = "切り取り"
        '
        'コピーToolStripMenuItem
        '
        Me.コピーToolStripMenuItem.Name = "コピーToolStripMenuItem"
        Me.コピーToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.コピーToolStripMenuItem.Text = "コピー"
        '
        '貼り付けToolStripMenuItem
        '
        Me.貼り付けToolStripMenuItem.Name = "貼り付けToolStripMenuItem"
        Me.貼り付けToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.貼り付けToolStripMenuItem.Text = "貼り付け"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.削除ToolStripMenuItem.Text = "削除"
        '
        '検索ToolStripMenuItem
        '
        Me.検索ToolStripMenuItem.Name = "検索ToolStripMenuItem"
        Me.検索ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.検索ToolStripMenuItem.Text = "検索"
        '
        '置換ToolStripMenuItem
        '
        Me.置換ToolStripMenuItem.Name = "置換ToolStripMenuItem"
        Me.置換ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.置換ToolStripMenuItem.Text = "置換"
        '
        '表示ToolStripMenuItem
        '
        Me.表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.列の非表示ToolStripMenuItem, Me.ToolStripSeparator1, Me.menu_ColumVisible_SendState, Me.menu_ColumVisible_MessageID, Me.menu_ColumVisible_SendID, Me.menu_ColumVisible_To, Me.menu_ColumVisible_Bcc, Me.menu_ColumVisible_From, Me.menu_ColumVisible_ReplyTo, Me.menu_ColumVisible_Subject, Me.menu_ColumVisible_Body, Me.menu_ColumVisible_File0, Me.menu_ColumVisible_File1, Me.menu_ColumVisible_File2, Me.menu_ColumVisible_File3, Me.menu_ColumVisible_File4, Me.menu_ColumVisible_File5, Me.menu_ColumVisible_File6, Me.menu_ColumVisible_File7, Me.menu_ColumVisible_File8, Me.menu_ColumVisible_File9, Me.menu_ColumVisible_SendLog})
        Me.表示ToolStripMenuItem.Enabled = False
        Me.表示ToolStripMenuItem.Name = "表示ToolStripMenuItem"
        Me.表示ToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.表示ToolStripMenuItem.Text = "表示"
        '
        '列の非表示ToolStripMenuItem
        '
        Me.列の非表示ToolStripMenuItem.Name = "列の非表示ToolStripMenuItem"
        Me.列の非表示ToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.列の非表示ToolStripMenuItem.Text = "列の非表示"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'menu_ColumVisible_SendState
        '
        Me.menu_ColumVisible_SendState.Checked = True
        Me.menu_ColumVisible_SendState.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_SendState.Name = "menu_ColumVisible_SendState"
        Me.menu_ColumVisible_SendState.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_SendState.Text = "SendState"
        '
        'menu_ColumVisible_MessageID
        '
        Me.menu_ColumVisible_MessageID.Checked = True
        Me.menu_ColumVisible_MessageID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_MessageID.Name = "menu_ColumVisible_MessageID"
        Me.menu_ColumVisible_MessageID.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_MessageID.Text = "MessageID"
        '
        'menu_ColumVisible_SendID
        '
        Me.menu_ColumVisible_SendID.Checked = True
        Me.menu_ColumVisible_SendID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_SendID.Name = "menu_ColumVisible_SendID"
        Me.menu_ColumVisible_SendID.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_SendID.Text = "SendID"
        '
        'menu_ColumVisible_To
        '
        Me.menu_ColumVisible_To.Checked = True
        Me.menu_ColumVisible_To.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_To.Name = "menu_ColumVisible_To"
        Me.menu_ColumVisible_To.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_To.Text = "To"
        '
        'menu_ColumVisible_Bcc
        '
        Me.menu_ColumVisible_Bcc.Checked = True
        Me.menu_ColumVisible_Bcc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_Bcc.Name = "menu_ColumVisible_Bcc"
        Me.menu_ColumVisible_Bcc.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_Bcc.Text = "Bcc"
        '
        'menu_ColumVisible_From
        '
        Me.menu_ColumVisible_From.Checked = True
        Me.menu_ColumVisible_From.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_From.Name = "menu_ColumVisible_From"
        Me.menu_ColumVisible_From.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_From.Text = "From"
        '
        'menu_ColumVisible_ReplyTo
        '
        Me.menu_ColumVisible_ReplyTo.Checked = True
        Me.menu_ColumVisible_ReplyTo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_ReplyTo.Name = "menu_ColumVisible_ReplyTo"
        Me.menu_ColumVisible_ReplyTo.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_ReplyTo.Text = "ReplyTo"
        '
        'menu_ColumVisible_Subject
        '
        Me.menu_ColumVisible_Subject.Checked = True
        Me.menu_ColumVisible_Subject.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_Subject.Name = "menu_ColumVisible_Subject"
        Me.menu_ColumVisible_Subject.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_Subject.Text = "Subject"
        '
        'menu_ColumVisible_Body
        '
        Me.menu_ColumVisible_Body.Checked = True
        Me.menu_ColumVisible_Body.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_Body.Name = "menu_ColumVisible_Body"
        Me.menu_ColumVisible_Body.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_Body.Text = "Body"
        '
        'menu_ColumVisible_File0
        '
        Me.menu_ColumVisible_File0.Checked = True
        Me.menu_ColumVisible_File0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File0.Name = "menu_ColumVisible_File0"
        Me.menu_ColumVisible_File0.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File0.Text = "File0"
        '
        'menu_ColumVisible_File1
        '
        Me.menu_ColumVisible_File1.Checked = True
        Me.menu_ColumVisible_File1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File1.Name = "menu_ColumVisible_File1"
        Me.menu_ColumVisible_File1.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File1.Text = "File1"
        '
        'menu_ColumVisible_File2
        '
        Me.menu_ColumVisible_File2.Checked = True
        Me.menu_ColumVisible_File2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File2.Name = "menu_ColumVisible_File2"
        Me.menu_ColumVisible_File2.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File2.Text = "File2"
        '
        'menu_ColumVisible_File3
        '
        Me.menu_ColumVisible_File3.Checked = True
        Me.menu_ColumVisible_File3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File3.Name = "menu_ColumVisible_File3"
        Me.menu_ColumVisible_File3.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File3.Text = "File3"
        '
        'menu_ColumVisible_File4
        '
        Me.menu_ColumVisible_File4.Checked = True
        Me.menu_ColumVisible_File4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File4.Name = "menu_ColumVisible_File4"
        Me.menu_ColumVisible_File4.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File4.Text = "File4"
        '
        'menu_ColumVisible_File5
        '
        Me.menu_ColumVisible_File5.Checked = True
        Me.menu_ColumVisible_File5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File5.Name = "menu_ColumVisible_File5"
        Me.menu_ColumVisible_File5.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File5.Text = "File5"
        '
        'menu_ColumVisible_File6
        '
        Me.menu_ColumVisible_File6.Checked = True
        Me.menu_ColumVisible_File6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File6.Name = "menu_ColumVisible_File6"
        Me.menu_ColumVisible_File6.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File6.Text = "File6"
        '
        'menu_ColumVisible_File7
        '
        Me.menu_ColumVisible_File7.Checked = True
        Me.menu_ColumVisible_File7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File7.Name = "menu_ColumVisible_File7"
        Me.menu_ColumVisible_File7.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File7.Text = "File7"
        '
        'menu_ColumVisible_File8
        '
        Me.menu_ColumVisible_File8.Checked = True
        Me.menu_ColumVisible_File8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File8.Name = "menu_ColumVisible_File8"
        Me.menu_ColumVisible_File8.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File8.Text = "File8"
        '
        'menu_ColumVisible_File9
        '
        Me.menu_ColumVisible_File9.Checked = True
        Me.menu_ColumVisible_File9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_File9.Name = "menu_ColumVisible_File9"
        Me.menu_ColumVisible_File9.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_File9.Text = "File9"
        '
        'menu_ColumVisible_SendLog
        '
        Me.menu_ColumVisible_SendLog.Checked = True
        Me.menu_ColumVisible_SendLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menu_ColumVisible_SendLog.Name = "menu_ColumVisible_SendLog"
        Me.menu_ColumVisible_SendLog.Size = New System.Drawing.Size(128, 22)
        Me.menu_ColumVisible_SendLog.Text = "SendLog"
        '
        'ツールToolStripMenuItem
        '
        Me.ツールToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションToolStripMenuItem})
        Me.ツールToolStripMenuItem.Enabled = False
        Me.ツールToolStripMenuItem.Name = "ツールToolStripMenuItem"
        Me.ツールToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ツールToolStripMenuItem.Text = "ツール"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.オプションToolStripMenuItem.Text = "オプション"
        '
        'ウインドウToolStripMenuItem
        '
        Me.ウインドウToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSize_800_600, Me.menuSize_1024_768, Me.menuSize_1280_1024})
        Me.ウインドウToolStripMenuItem.Name = "ウインドウToolStripMenuItem"
        Me.ウインドウToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ウインドウToolStripMenuItem.Text = "ウインドウ"
        '
        'menuSize_800_600
        '
        Me.menuSize_800_600.Name = "menuSize_800_600"
        Me.menuSize_800_600.Size = New System.Drawing.Size(130, 22)
        Me.menuSize_800_600.Text = "800×600"
        '
        'menuSize_1024_768
        '
        Me.menuSize_1024_768.Name = "menuSize_1024_768"
        Me.menuSize_1024_768.Size = New System.Drawing.Size(130, 22)
        Me.menuSize_1024_768.Text = "1024×768"
        '
        'menuSize_1280_1024
        '
        Me.menuSize_1280_1024.Name = "menuSize_1280_1024"
        Me.menuSize_1280_1024.Size = New System.Drawing.Size(130, 22)
        Me.menuSize_1280_1024.Text = "1280×1024"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_MessageBox_Version})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'menu_MessageBox_Version
        '
        Me.menu_MessageBox_Version.Name = "menu_MessageBox_Version"
        Me.menu_MessageBox_Version.Size = New System.Drawing.Size(139, 22)
        Me.menu_MessageBox_Version.Text = "バージョン情報"
        '
        'chkBccBackup
        '
        Me.chkBccBackup.AutoSize = True
        Me.chkBccBackup.Checked = True
        Me.chkBccBackup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBccBackup.Location = New System.Drawing.Point(306, 83)
        Me.chkBccBackup.Name = "chkBccBackup"
        Me.chkBccBackup.Size = New System.Drawing.Size(179, 16)
        Me.chkBccBackup.TabIndex = 11
        Me.chkBccBackup.Text = "送信記録用に自分自身にもBcc"
        Me.chkBccBackup.UseVisualStyleBackColor = True
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(57, 131)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(458, 172)
        Me.txtBody.TabIndex = 15
        Me.txtBody.Text = "(本文を入力)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 12)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "Body:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(57, 106)
        Me.txtSubject.MaxLength = 255
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(458, 19)
        Me.txtSubject.TabIndex = 13
        Me.txtSubject.Text = "(件名を入力)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 109)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 12)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Subject:"
        '
        'txtBcc
        '
        Me.txtBcc.Location = New System.Drawing.Point(57, 81)
        Me.txtBcc.Name = "txtBcc"
        Me.txtBcc.Size = New System.Drawing.Size(239, 19)
        Me.txtBcc.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 12)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Bcc:"
        '
        'txtCc
        '
        Me.txtCc.Location = New System.Drawing.Point(57, 56)
        Me.txtCc.Name = "txtCc"
        Me.txtCc.Size = New System.Drawing.Size(458, 19)
        Me.txtCc.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 12)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Cc:"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(57, 31)
        Me.txtTo.Name = "txtTo"
        Me.txtTo.Size = New System.Drawing.Size(458, 19)
        Me.txtTo.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 34)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 12)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "To:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(251, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "ReplyTo:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "From:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "サーバー:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "サーバー:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "アカウント:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 12)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "パスワード:"
        '
        'txtSmtpPassword
        '
        Me.txtSmtpPassword.Location = New System.Drawing.Point(66, 119)
        Me.txtSmtpPassword.MaxLength = 64
        Me.txtSmtpPassword.Name = "txtSmtpPassword"
        Me.txtSmtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmtpPassword.Size = New System.Drawing.Size(164, 19)
        Me.txtSmtpPassword.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "ポート:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "ポート:"
        '
        'txtPopPassword
        '
        Me.txtPopPassword.Enabled = False
        Me.txtPopPassword.Location = New System.Drawing.Point(66, 93)
        Me.txtPopPassword.MaxLength = 64
        Me.txtPopPassword.Name = "txtPopPassword"
        Me.txtPopPassword.Size = New System.Drawing.Size(164, 19)
        Me.txtPopPassword.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "パスワード:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "アカウント:"
        '
        'txtLog
        '
        Me.txtLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLog.BackColor = System.Drawing.SystemColors.Info
        Me.txtLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLog.Location = New System.Drawing.Point(536, 306)
        Me.txtLog.MaxLength = 0
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(255, 79)
        Me.txtLog.TabIndex = 4
        Me.txtLog.TabStop = False
        Me.txtLog.Text = "送信ログ"
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.BindingNavigator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BindingNavigator1.BindingSource = Me.SendListBindingSource
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.BindingNavigator1.Location = New System.Drawing.Point(1, 525)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(245, 25)
        Me.BindingNavigator1.TabIndex = 6
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "新規追加"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(27, 22)
        Me.BindingNavigatorCountItem.Text = "/ {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "項目の総数"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "削除"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "最初に移動"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "前に戻る"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "位置"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 19)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "現在の場所"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "次に移動"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "最後に移動"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'grpSmtp
        '
        Me.grpSmtp.Controls.Add(Me.Label52)
        Me.grpSmtp.Controls.Add(Me.cboSmtpAuth)
        Me.grpSmtp.Controls.Add(Me.Label7)
        Me.grpSmtp.Controls.Add(Me.txtSmtpServer)
        Me.grpSmtp.Controls.Add(Me.Label8)
        Me.grpSmtp.Controls.Add(Me.chkSmtpSSL)
        Me.grpSmtp.Controls.Add(Me.txtSmtpAccount)
        Me.grpSmtp.Controls.Add(Me.Label6)
        Me.grpSmtp.Controls.Add(Me.txtSmtpPassword)
        Me.grpSmtp.Controls.Add(Me.Label9)
        Me.grpSmtp.Controls.Add(Me.txtSmtpPort)
        Me.grpSmtp.Location = New System.Drawing.Point(536, 29)
        Me.grpSmtp.Name = "grpSmtp"
        Me.grpSmtp.Size = New System.Drawing.Size(236, 146)
        Me.grpSmtp.TabIndex = 2
        Me.grpSmtp.TabStop = False
        Me.grpSmtp.Text = "SMTP"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 71)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(55, 12)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "認証方式:"
        '
        'cboSmtpAuth
        '
        Me.cboSmtpAuth.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_cboSmtpAuth_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboSmtpAuth.FormattingEnabled = True
        Me.cboSmtpAuth.Items.AddRange(New Object() {"なし", "Auto(CRAM-MD5/PLAIN/LOGIN)", "POP before SMTP", "CRAM-MD5", "PLAIN", "LOGIN"})
        Me.cboSmtpAuth.Location = New System.Drawing.Point(66, 68)
        Me.cboSmtpAuth.Name = "cboSmtpAuth"
        Me.cboSmtpAuth.Size = New System.Drawing.Size(164, 20)
        Me.cboSmtpAuth.TabIndex = 7
        Me.cboSmtpAuth.Text = My.MySettings.Default.MainForm_cboSmtpAuth_Text
        '
        'txtSmtpServer
        '
        Me.txtSmtpServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtSmtpServer_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSmtpServer.Location = New System.Drawing.Point(66, 18)
        Me.txtSmtpServer.MaxLength = 64
        Me.txtSmtpServer.Name = "txtSmtpServer"
        Me.txtSmtpServer.Size = New System.Drawing.Size(164, 19)
        Me.txtSmtpServer.TabIndex = 1
        Me.txtSmtpServer.Text = My.MySettings.Default.MainForm_txtSmtpServer_Text
        '
        'chkSmtpSSL
        '
        Me.chkSmtpSSL.AutoSize = True
        Me.chkSmtpSSL.Checked = My.MySettings.Default.MainForm_chkSmtpSSL_Checked
        Me.chkSmtpSSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSmtpSSL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MainForm_chkSmtpSSL_Checked", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkSmtpSSL.Location = New System.Drawing.Point(113, 45)
        Me.chkSmtpSSL.Name = "chkSmtpSSL"
        Me.chkSmtpSSL.Size = New System.Drawing.Size(44, 16)
        Me.chkSmtpSSL.TabIndex = 4
        Me.chkSmtpSSL.Text = "SSL"
        Me.chkSmtpSSL.UseVisualStyleBackColor = True
        '
        'txtSmtpAccount
        '
        Me.txtSmtpAccount.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtSmtpAccount_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSmtpAccount.Location = New System.Drawing.Point(66, 94)
        Me.txtSmtpAccount.MaxLength = 64
        Me.txtSmtpAccount.Name = "txtSmtpAccount"
        Me.txtSmtpAccount.Size = New System.Drawing.Size(164, 19)
        Me.txtSmtpAccount.TabIndex = 9
        Me.txtSmtpAccount.Text = My.MySettings.Default.MainForm_txtSmtpAccount_Text
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtSmtpPort_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSmtpPort.Location = New System.Drawing.Point(66, 43)
        Me.txtSmtpPort.MaxLength = 5
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(41, 19)
        Me.txtSmtpPort.TabIndex = 3
        Me.txtSmtpPort.Text = My.MySettings.Default.MainForm_txtSmtpPort_Text
        '
        'grpPop
        '
        Me.grpPop.Controls.Add(Me.chkPopAuth)
        Me.grpPop.Controls.Add(Me.txtPopPassword)
        Me.grpPop.Controls.Add(Me.Label5)
        Me.grpPop.Controls.Add(Me.txtPopPort)
        Me.grpPop.Controls.Add(Me.txtPopServer)
        Me.grpPop.Controls.Add(Me.txtPopAccount)
        Me.grpPop.Controls.Add(Me.Label2)
        Me.grpPop.Controls.Add(Me.Label10)
        Me.grpPop.Controls.Add(Me.chkPopSSL)
        Me.grpPop.Controls.Add(Me.Label11)
        Me.grpPop.Location = New System.Drawing.Point(536, 180)
        Me.grpPop.Name = "grpPop"
        Me.grpPop.Size = New System.Drawing.Size(236, 120)
        Me.grpPop.TabIndex = 3
        Me.grpPop.TabStop = False
        Me.grpPop.Text = "POP"
        '
        'chkPopAuth
        '
        Me.chkPopAuth.AutoSize = True
        Me.chkPopAuth.Checked = My.MySettings.Default.MainForm_chkPopAuth
        Me.chkPopAuth.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MainForm_chkPopAuth", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkPopAuth.Enabled = False
        Me.chkPopAuth.Location = New System.Drawing.Point(164, 46)
        Me.chkPopAuth.Name = "chkPopAuth"
        Me.chkPopAuth.Size = New System.Drawing.Size(60, 16)
        Me.chkPopAuth.TabIndex = 5
        Me.chkPopAuth.Text = "別認証"
        Me.chkPopAuth.UseVisualStyleBackColor = True
        '
        'txtPopPort
        '
        Me.txtPopPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtPopPort_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPopPort.Location = New System.Drawing.Point(66, 43)
        Me.txtPopPort.MaxLength = 5
        Me.txtPopPort.Name = "txtPopPort"
        Me.txtPopPort.Size = New System.Drawing.Size(42, 19)
        Me.txtPopPort.TabIndex = 3
        Me.txtPopPort.Text = My.MySettings.Default.MainForm_txtPopPort_Text
        '
        'txtPopServer
        '
        Me.txtPopServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtPopServer_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPopServer.Location = New System.Drawing.Point(66, 18)
        Me.txtPopServer.MaxLength = 64
        Me.txtPopServer.Name = "txtPopServer"
        Me.txtPopServer.Size = New System.Drawing.Size(164, 19)
        Me.txtPopServer.TabIndex = 1
        Me.txtPopServer.Text = My.MySettings.Default.MainForm_txtPopServer_Text
        '
        'txtPopAccount
        '
        Me.txtPopAccount.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtPopAccount_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPopAccount.Enabled = False
        Me.txtPopAccount.Location = New System.Drawing.Point(66, 68)
        Me.txtPopAccount.MaxLength = 64
        Me.txtPopAccount.Name = "txtPopAccount"
        Me.txtPopAccount.Size = New System.Drawing.Size(164, 19)
        Me.txtPopAccount.TabIndex = 7
        Me.txtPopAccount.Text = My.MySettings.Default.MainForm_txtPopAccount_Text
        '
        'chkPopSSL
        '
        Me.chkPopSSL.AutoSize = True
        Me.chkPopSSL.Checked = My.MySettings.Default.MainForm_chkPopSSL
        Me.chkPopSSL.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MainForm_chkPopSSL", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkPopSSL.Location = New System.Drawing.Point(114, 45)
        Me.chkPopSSL.Name = "chkPopSSL"
        Me.chkPopSSL.Size = New System.Drawing.Size(44, 16)
        Me.chkPopSSL.TabIndex = 4
        Me.chkPopSSL.Text = "SSL"
        Me.chkPopSSL.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(1, 29)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(529, 356)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cboJoinList)
        Me.TabPage1.Controls.Add(Me.chkFile0InSubject)
        Me.TabPage1.Controls.Add(Me.txtBody)
        Me.TabPage1.Controls.Add(Me.chkFile0InBody)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.chkBccBackup)
        Me.TabPage1.Controls.Add(Me.txtSubject)
        Me.TabPage1.Controls.Add(Me.txtBcc)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtFrom)
        Me.TabPage1.Controls.Add(Me.txtReplyTo)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.txtTo)
        Me.TabPage1.Controls.Add(Me.txtCc)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(521, 331)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "共通設定1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cboJoinList
        '
        Me.cboJoinList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboJoinList.FormattingEnabled = True
        Me.cboJoinList.Items.AddRange(New Object() {"個別詳細を優先(標準)", "個別詳細の後ろに結合", "個別詳細の前に結合"})
        Me.cboJoinList.Location = New System.Drawing.Point(375, 308)
        Me.cboJoinList.Name = "cboJoinList"
        Me.cboJoinList.Size = New System.Drawing.Size(140, 20)
        Me.cboJoinList.TabIndex = 16
        Me.cboJoinList.Text = "個別詳細を優先(標準)"
        '
        'chkFile0InSubject
        '
        Me.chkFile0InSubject.AutoSize = True
        Me.chkFile0InSubject.Location = New System.Drawing.Point(214, 309)
        Me.chkFile0InSubject.Name = "chkFile0InSubject"
        Me.chkFile0InSubject.Size = New System.Drawing.Size(139, 16)
        Me.chkFile0InSubject.TabIndex = 2
        Me.chkFile0InSubject.Text = "1行目を件名に使用する"
        Me.chkFile0InSubject.UseVisualStyleBackColor = True
        '
        'chkFile0InBody
        '
        Me.chkFile0InBody.AutoSize = True
        Me.chkFile0InBody.Location = New System.Drawing.Point(57, 309)
        Me.chkFile0InBody.Name = "chkFile0InBody"
        Me.chkFile0InBody.Size = New System.Drawing.Size(151, 16)
        Me.chkFile0InBody.TabIndex = 1
        Me.chkFile0InBody.Text = "File0を本文として使用する"
        Me.chkFile0InBody.UseVisualStyleBackColor = True
        '
        'txtFrom
        '
        Me.txtFrom.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtFrom_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFrom.Location = New System.Drawing.Point(57, 6)
        Me.txtFrom.MaxLength = 64
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(184, 19)
        Me.txtFrom.TabIndex = 1
        Me.txtFrom.Text = My.MySettings.Default.MainForm_txtFrom_Text
        '
        'txtReplyTo
        '
        Me.txtReplyTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtReplyTo_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtReplyTo.Location = New System.Drawing.Point(306, 6)
        Me.txtReplyTo.MaxLength = 64
        Me.txtReplyTo.Name = "txtReplyTo"
        Me.txtReplyTo.Size = New System.Drawing.Size(209, 19)
        Me.txtReplyTo.TabIndex = 3
        Me.txtReplyTo.Text = My.MySettings.Default.MainForm_txtReplyTo_Text
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.nudPassFromSendID)
        Me.TabPage5.Controls.Add(Me.Label60)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.chkDoubleCompress)
        Me.TabPage5.Controls.Add(Me.Label58)
        Me.TabPage5.Controls.Add(Me.txtZipPass)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Controls.Add(Me.chkPackAll9)
        Me.TabPage5.Controls.Add(Me.chkPackFile9)
        Me.TabPage5.Controls.Add(Me.chkPackAll8)
        Me.TabPage5.Controls.Add(Me.chkPackFile8)
        Me.TabPage5.Controls.Add(Me.chkPackAll7)
        Me.TabPage5.Controls.Add(Me.chkPackFile7)
        Me.TabPage5.Controls.Add(Me.chkPackAll6)
        Me.TabPage5.Controls.Add(Me.chkPackFile6)
        Me.TabPage5.Controls.Add(Me.chkPackAll5)
        Me.TabPage5.Controls.Add(Me.chkPackFile5)
        Me.TabPage5.Controls.Add(Me.chkPackAll4)
        Me.TabPage5.Controls.Add(Me.chkPackFile4)
        Me.TabPage5.Controls.Add(Me.chkPackAll3)
        Me.TabPage5.Controls.Add(Me.chkPackFile3)
        Me.TabPage5.Controls.Add(Me.chkPackAll2)
        Me.TabPage5.Controls.Add(Me.chkPackFile2)
        Me.TabPage5.Controls.Add(Me.chkPackAll1)
        Me.TabPage5.Controls.Add(Me.chkPackFile1)
        Me.TabPage5.Controls.Add(Me.chkPackAll0)
        Me.TabPage5.Controls.Add(Me.chkPackFile0)
        Me.TabPage5.Controls.Add(Me.btnFile9)
        Me.TabPage5.Controls.Add(Me.btnFile8)
        Me.TabPage5.Controls.Add(Me.btnFile7)
        Me.TabPage5.Controls.Add(Me.btnFile6)
        Me.TabPage5.Controls.Add(Me.btnFile5)
        Me.TabPage5.Controls.Add(Me.btnFile4)
        Me.TabPage5.Controls.Add(Me.btnFile3)
        Me.TabPage5.Controls.Add(Me.btnFile2)
        Me.TabPage5.Controls.Add(Me.btnFile1)
        Me.TabPage5.Controls.Add(Me.btnFile0)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.Label47)
        Me.TabPage5.Controls.Add(Me.Label48)
        Me.TabPage5.Controls.Add(Me.Label49)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Controls.Add(Me.txtFile9)
        Me.TabPage5.Controls.Add(Me.txtFile8)
        Me.TabPage5.Controls.Add(Me.txtFile7)
        Me.TabPage5.Controls.Add(Me.txtFile6)
        Me.TabPage5.Controls.Add(Me.txtFile5)
        Me.TabPage5.Controls.Add(Me.txtFile4)
        Me.TabPage5.Controls.Add(Me.txtFile3)
        Me.TabPage5.Controls.Add(Me.txtFile2)
        Me.TabPage5.Controls.Add(Me.txtFile1)
        Me.TabPage5.Controls.Add(Me.txtFile0)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(521, 331)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "共通設定2"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'nudPassFromSendID
        '
        Me.nudPassFromSendID.Location = New System.Drawing.Point(318, 31)
        Me.nudPassFromSendID.Maximum = New Decimal(New Integer() {36, 0, 0, 0})
        Me.nudPassFromSendID.Name = "nudPassFromSendID"
        Me.nudPassFromSendID.Size = New System.Drawing.Size(40, 19)
        Me.nudPassFromSendID.TabIndex = 82
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(364, 35)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(89, 12)
        Me.Label60.TabIndex = 81
        Me.Label60.Text = "文字を使用する。"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(237, 35)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(75, 12)
        Me.Label51.TabIndex = 80
        Me.Label51.Text = "SendIDの先頭"
        '
        'chkDoubleCompress
        '
        Me.chkDoubleCompress.AutoSize = True
        Me.chkDoubleCompress.Location = New System.Drawing.Point(60, 33)
        Me.chkDoubleCompress.Name = "chkDoubleCompress"
        Me.chkDoubleCompress.Size = New System.Drawing.Size(131, 16)
        Me.chkDoubleCompress.TabIndex = 79
        Me.chkDoubleCompress.Text = "個別Passで二重圧縮"
        Me.chkDoubleCompress.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 9)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 12)
        Me.Label58.TabIndex = 78
        Me.Label58.Text = "ZipPass:"
        '
        'txtZipPass
        '
        Me.txtZipPass.Location = New System.Drawing.Point(57, 6)
        Me.txtZipPass.MaxLength = 64
        Me.txtZipPass.Name = "txtZipPass"
        Me.txtZipPass.Size = New System.Drawing.Size(396, 19)
        Me.txtZipPass.TabIndex = 77
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(498, 22)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(17, 54)
        Me.Label56.TabIndex = 76
        Me.Label56.Text = "個別圧縮"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(477, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(17, 54)
        Me.Label57.TabIndex = 75
        Me.Label57.Text = "書庫圧縮"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chkPackAll9
        '
        Me.chkPackAll9.AutoSize = True
        Me.chkPackAll9.Checked = True
        Me.chkPackAll9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll9.Location = New System.Drawing.Point(479, 310)
        Me.chkPackAll9.Name = "chkPackAll9"
        Me.chkPackAll9.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll9.TabIndex = 52
        Me.chkPackAll9.UseVisualStyleBackColor = True
        '
        'chkPackFile9
        '
        Me.chkPackFile9.AutoSize = True
        Me.chkPackFile9.Location = New System.Drawing.Point(500, 310)
        Me.chkPackFile9.Name = "chkPackFile9"
        Me.chkPackFile9.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile9.TabIndex = 51
        Me.chkPackFile9.UseVisualStyleBackColor = True
        '
        'chkPackAll8
        '
        Me.chkPackAll8.AutoSize = True
        Me.chkPackAll8.Checked = True
        Me.chkPackAll8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll8.Location = New System.Drawing.Point(479, 284)
        Me.chkPackAll8.Name = "chkPackAll8"
        Me.chkPackAll8.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll8.TabIndex = 50
        Me.chkPackAll8.UseVisualStyleBackColor = True
        '
        'chkPackFile8
        '
        Me.chkPackFile8.AutoSize = True
        Me.chkPackFile8.Location = New System.Drawing.Point(500, 284)
        Me.chkPackFile8.Name = "chkPackFile8"
        Me.chkPackFile8.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile8.TabIndex = 49
        Me.chkPackFile8.UseVisualStyleBackColor = True
        '
        'chkPackAll7
        '
        Me.chkPackAll7.AutoSize = True
        Me.chkPackAll7.Checked = True
        Me.chkPackAll7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll7.Location = New System.Drawing.Point(479, 259)
        Me.chkPackAll7.Name = "chkPackAll7"
        Me.chkPackAll7.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll7.TabIndex = 48
        Me.chkPackAll7.UseVisualStyleBackColor = True
        '
        'chkPackFile7
        '
        Me.chkPackFile7.AutoSize = True
        Me.chkPackFile7.Location = New System.Drawing.Point(500, 259)
        Me.chkPackFile7.Name = "chkPackFile7"
        Me.chkPackFile7.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile7.TabIndex = 47
        Me.chkPackFile7.UseVisualStyleBackColor = True
        '
        'chkPackAll6
        '
        Me.chkPackAll6.AutoSize = True
        Me.chkPackAll6.Checked = True
        Me.chkPackAll6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll6.Location = New System.Drawing.Point(479, 234)
        Me.chkPackAll6.Name = "chkPackAll6"
        Me.chkPackAll6.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll6.TabIndex = 46
        Me.chkPackAll6.UseVisualStyleBackColor = True
        '
        'chkPackFile6
        '
        Me.chkPackFile6.AutoSize = True
        Me.chkPackFile6.Location = New System.Drawing.Point(500, 234)
        Me.chkPackFile6.Name = "chkPackFile6"
        Me.chkPackFile6.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile6.TabIndex = 45
        Me.chkPackFile6.UseVisualStyleBackColor = True
        '
        'chkPackAll5
        '
        Me.chkPackAll5.AutoSize = True
        Me.chkPackAll5.Checked = True
        Me.chkPackAll5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll5.Location = New System.Drawing.Point(479, 209)
        Me.chkPackAll5.Name = "chkPackAll5"
        Me.chkPackAll5.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll5.TabIndex = 44
        Me.chkPackAll5.UseVisualStyleBackColor = True
        '
        'chkPackFile5
        '
        Me.chkPackFile5.AutoSize = True
        Me.chkPackFile5.Location = New System.Drawing.Point(500, 209)
        Me.chkPackFile5.Name = "chkPackFile5"
        Me.chkPackFile5.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile5.TabIndex = 43
        Me.chkPackFile5.UseVisualStyleBackColor = True
        '
        'chkPackAll4
        '
        Me.chkPackAll4.AutoSize = True
        Me.chkPackAll4.Checked = True
        Me.chkPackAll4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll4.Location = New System.Drawing.Point(479, 184)
        Me.chkPackAll4.Name = "chkPackAll4"
        Me.chkPackAll4.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll4.TabIndex = 42
        Me.chkPackAll4.UseVisualStyleBackColor = True
        '
        'chkPackFile4
        '
        Me.chkPackFile4.AutoSize = True
        Me.chkPackFile4.Location = New System.Drawing.Point(500, 184)
        Me.chkPackFile4.Name = "chkPackFile4"
        Me.chkPackFile4.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile4.TabIndex = 41
        Me.chkPackFile4.UseVisualStyleBackColor = True
        '
        'chkPackAll3
        '
        Me.chkPackAll3.AutoSize = True
        Me.chkPackAll3.Checked = True
        Me.chkPackAll3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll3.Location = New System.Drawing.Point(479, 159)
        Me.chkPackAll3.Name = "chkPackAll3"
        Me.chkPackAll3.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll3.TabIndex = 40
        Me.chkPackAll3.UseVisualStyleBackColor = True
        '
        'chkPackFile3
        '
        Me.chkPackFile3.AutoSize = True
        Me.chkPackFile3.Location = New System.Drawing.Point(500, 159)
        Me.chkPackFile3.Name = "chkPackFile3"
        Me.chkPackFile3.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile3.TabIndex = 39
        Me.chkPackFile3.UseVisualStyleBackColor = True
        '
        'chkPackAll2
        '
        Me.chkPackAll2.AutoSize = True
        Me.chkPackAll2.Checked = True
        Me.chkPackAll2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll2.Location = New System.Drawing.Point(479, 134)
        Me.chkPackAll2.Name = "chkPackAll2"
        Me.chkPackAll2.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll2.TabIndex = 38
        Me.chkPackAll2.UseVisualStyleBackColor = True
        '
        'chkPackFile2
        '
        Me.chkPackFile2.AutoSize = True
        Me.chkPackFile2.Location = New System.Drawing.Point(500, 134)
        Me.chkPackFile2.Name = "chkPackFile2"
        Me.chkPackFile2.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile2.TabIndex = 37
        Me.chkPackFile2.UseVisualStyleBackColor = True
        '
        'chkPackAll1
        '
        Me.chkPackAll1.AutoSize = True
        Me.chkPackAll1.Checked = True
        Me.chkPackAll1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll1.Location = New System.Drawing.Point(479, 109)
        Me.chkPackAll1.Name = "chkPackAll1"
        Me.chkPackAll1.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll1.TabIndex = 36
        Me.chkPackAll1.UseVisualStyleBackColor = True
        '
        'chkPackFile1
        '
        Me.chkPackFile1.AutoSize = True
        Me.chkPackFile1.Location = New System.Drawing.Point(500, 109)
        Me.chkPackFile1.Name = "chkPackFile1"
        Me.chkPackFile1.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile1.TabIndex = 35
        Me.chkPackFile1.UseVisualStyleBackColor = True
        '
        'chkPackAll0
        '
        Me.chkPackAll0.AutoSize = True
        Me.chkPackAll0.Checked = True
        Me.chkPackAll0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPackAll0.Location = New System.Drawing.Point(479, 84)
        Me.chkPackAll0.Name = "chkPackAll0"
        Me.chkPackAll0.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll0.TabIndex = 34
        Me.chkPackAll0.UseVisualStyleBackColor = True
        '
        'chkPackFile0
        '
        Me.chkPackFile0.AutoSize = True
        Me.chkPackFile0.Location = New System.Drawing.Point(500, 84)
        Me.chkPackFile0.Name = "chkPackFile0"
        Me.chkPackFile0.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile0.TabIndex = 33
        Me.chkPackFile0.UseVisualStyleBackColor = True
        '
        'btnFile9
        '
        Me.btnFile9.Location = New System.Drawing.Point(455, 307)
        Me.btnFile9.Name = "btnFile9"
        Me.btnFile9.Size = New System.Drawing.Size(18, 18)
        Me.btnFile9.TabIndex = 32
        Me.btnFile9.Text = "..."
        Me.btnFile9.UseVisualStyleBackColor = True
        '
        'btnFile8
        '
        Me.btnFile8.Location = New System.Drawing.Point(455, 283)
        Me.btnFile8.Name = "btnFile8"
        Me.btnFile8.Size = New System.Drawing.Size(18, 18)
        Me.btnFile8.TabIndex = 29
        Me.btnFile8.Text = "..."
        Me.btnFile8.UseVisualStyleBackColor = True
        '
        'btnFile7
        '
        Me.btnFile7.Location = New System.Drawing.Point(455, 258)
        Me.btnFile7.Name = "btnFile7"
        Me.btnFile7.Size = New System.Drawing.Size(18, 18)
        Me.btnFile7.TabIndex = 26
        Me.btnFile7.Text = "..."
        Me.btnFile7.UseVisualStyleBackColor = True
        '
        'btnFile6
        '
        Me.btnFile6.Location = New System.Drawing.Point(455, 233)
        Me.btnFile6.Name = "btnFile6"
        Me.btnFile6.Size = New System.Drawing.Size(18, 18)
        Me.btnFile6.TabIndex = 23
        Me.btnFile6.Text = "..."
        Me.btnFile6.UseVisualStyleBackColor = True
        '
        'btnFile5
        '
        Me.btnFile5.Location = New System.Drawing.Point(455, 208)
        Me.btnFile5.Name = "btnFile5"
        Me.btnFile5.Size = New System.Drawing.Size(18, 18)
        Me.btnFile5.TabIndex = 20
        Me.btnFile5.Text = "..."
        Me.btnFile5.UseVisualStyleBackColor = True
        '
        'btnFile4
        '
        Me.btnFile4.Location = New System.Drawing.Point(455, 183)
        Me.btnFile4.Name = "btnFile4"
        Me.btnFile4.Size = New System.Drawing.Size(18, 18)
        Me.btnFile4.TabIndex = 17
        Me.btnFile4.Text = "..."
        Me.btnFile4.UseVisualStyleBackColor = True
        '
        'btnFile3
        '
        Me.btnFile3.Location = New System.Drawing.Point(455, 156)
        Me.btnFile3.Name = "btnFile3"
        Me.btnFile3.Size = New System.Drawing.Size(18, 18)
        Me.btnFile3.TabIndex = 14
        Me.btnFile3.Text = "..."
        Me.btnFile3.UseVisualStyleBackColor = True
        '
        'btnFile2
        '
        Me.btnFile2.Location = New System.Drawing.Point(455, 130)
        Me.btnFile2.Name = "btnFile2"
        Me.btnFile2.Size = New System.Drawing.Size(18, 18)
        Me.btnFile2.TabIndex = 11
        Me.btnFile2.Text = "..."
        Me.btnFile2.UseVisualStyleBackColor = True
        '
        'btnFile1
        '
        Me.btnFile1.Location = New System.Drawing.Point(455, 106)
        Me.btnFile1.Name = "btnFile1"
        Me.btnFile1.Size = New System.Drawing.Size(18, 18)
        Me.btnFile1.TabIndex = 8
        Me.btnFile1.Text = "..."
        Me.btnFile1.UseVisualStyleBackColor = True
        '
        'btnFile0
        '
        Me.btnFile0.Location = New System.Drawing.Point(455, 81)
        Me.btnFile0.Name = "btnFile0"
        Me.btnFile0.Size = New System.Drawing.Size(18, 18)
        Me.btnFile0.TabIndex = 5
        Me.btnFile0.Text = "..."
        Me.btnFile0.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 310)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 12)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "File9:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 284)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 12)
        Me.Label42.TabIndex = 27
        Me.Label42.Text = "File8:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 259)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(32, 12)
        Me.Label43.TabIndex = 24
        Me.Label43.Text = "File7:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 234)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(32, 12)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "File6:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 209)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 12)
        Me.Label45.TabIndex = 18
        Me.Label45.Text = "File5:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 184)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 12)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "File4:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 159)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(32, 12)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "File3:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 134)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 12)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "File2:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(32, 12)
        Me.Label49.TabIndex = 6
        Me.Label49.Text = "File1:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 84)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(32, 12)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "File0:"
        '
        'txtFile9
        '
        Me.txtFile9.Location = New System.Drawing.Point(57, 306)
        Me.txtFile9.MaxLength = 255
        Me.txtFile9.Name = "txtFile9"
        Me.txtFile9.Size = New System.Drawing.Size(396, 19)
        Me.txtFile9.TabIndex = 31
        '
        'txtFile8
        '
        Me.txtFile8.Location = New System.Drawing.Point(57, 281)
        Me.txtFile8.MaxLength = 255
        Me.txtFile8.Name = "txtFile8"
        Me.txtFile8.Size = New System.Drawing.Size(396, 19)
        Me.txtFile8.TabIndex = 28
        '
        'txtFile7
        '
        Me.txtFile7.Location = New System.Drawing.Point(57, 256)
        Me.txtFile7.MaxLength = 255
        Me.txtFile7.Name = "txtFile7"
        Me.txtFile7.Size = New System.Drawing.Size(396, 19)
        Me.txtFile7.TabIndex = 25
        '
        'txtFile6
        '
        Me.txtFile6.Location = New System.Drawing.Point(57, 231)
        Me.txtFile6.MaxLength = 255
        Me.txtFile6.Name = "txtFile6"
        Me.txtFile6.Size = New System.Drawing.Size(396, 19)
        Me.txtFile6.TabIndex = 22
        '
        'txtFile5
        '
        Me.txtFile5.Location = New System.Drawing.Point(57, 206)
        Me.txtFile5.MaxLength = 255
        Me.txtFile5.Name = "txtFile5"
        Me.txtFile5.Size = New System.Drawing.Size(396, 19)
        Me.txtFile5.TabIndex = 19
        '
        'txtFile4
        '
        Me.txtFile4.Location = New System.Drawing.Point(57, 181)
        Me.txtFile4.MaxLength = 255
        Me.txtFile4.Name = "txtFile4"
        Me.txtFile4.Size = New System.Drawing.Size(396, 19)
        Me.txtFile4.TabIndex = 16
        '
        'txtFile3
        '
        Me.txtFile3.Location = New System.Drawing.Point(57, 156)
        Me.txtFile3.MaxLength = 255
        Me.txtFile3.Name = "txtFile3"
        Me.txtFile3.Size = New System.Drawing.Size(396, 19)
        Me.txtFile3.TabIndex = 13
        '
        'txtFile2
        '
        Me.txtFile2.Location = New System.Drawing.Point(57, 131)
        Me.txtFile2.MaxLength = 255
        Me.txtFile2.Name = "txtFile2"
        Me.txtFile2.Size = New System.Drawing.Size(396, 19)
        Me.txtFile2.TabIndex = 10
        '
        'txtFile1
        '
        Me.txtFile1.Location = New System.Drawing.Point(57, 106)
        Me.txtFile1.MaxLength = 255
        Me.txtFile1.Name = "txtFile1"
        Me.txtFile1.Size = New System.Drawing.Size(396, 19)
        Me.txtFile1.TabIndex = 7
        '
        'txtFile0
        '
        Me.txtFile0.Location = New System.Drawing.Point(57, 81)
        Me.txtFile0.MaxLength = 255
        Me.txtFile0.Name = "txtFile0"
        Me.txtFile0.Size = New System.Drawing.Size(396, 19)
        Me.txtFile0.TabIndex = 4
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SendID)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.Body)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Subject)
        Me.TabPage2.Controls.Add(Me.Bcc)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.From)
        Me.TabPage2.Controls.Add(Me.ReplyTo)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me._To)
        Me.TabPage2.Controls.Add(Me.Cc)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(521, 331)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "個別詳細"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SendID
        '
        Me.SendID.BackColor = System.Drawing.SystemColors.Control
        Me.SendID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "SendID", True))
        Me.SendID.Location = New System.Drawing.Point(57, 6)
        Me.SendID.MaxLength = 255
        Me.SendID.Name = "SendID"
        Me.SendID.ReadOnly = True
        Me.SendID.Size = New System.Drawing.Size(222, 19)
        Me.SendID.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 9)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(43, 12)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "SendID:"
        '
        'Body
        '
        Me.Body.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "Body", True))
        Me.Body.Location = New System.Drawing.Point(57, 156)
        Me.Body.MaxLength = 2000
        Me.Body.Multiline = True
        Me.Body.Name = "Body"
        Me.Body.Size = New System.Drawing.Size(458, 170)
        Me.Body.TabIndex = 15
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 12)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "Body:"
        '
        'Subject
        '
        Me.Subject.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "Subject", True))
        Me.Subject.Location = New System.Drawing.Point(57, 131)
        Me.Subject.MaxLength = 64
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(458, 19)
        Me.Subject.TabIndex = 13
        '
        'Bcc
        '
        Me.Bcc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "Bcc", True))
        Me.Bcc.Location = New System.Drawing.Point(57, 106)
        Me.Bcc.MaxLength = 255
        Me.Bcc.Name = "Bcc"
        Me.Bcc.Size = New System.Drawing.Size(458, 19)
        Me.Bcc.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 12)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Subject:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "From:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(264, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 12)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "ReplyTo:"
        '
        'From
        '
        Me.From.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "From", True))
        Me.From.Location = New System.Drawing.Point(57, 31)
        Me.From.MaxLength = 64
        Me.From.Name = "From"
        Me.From.Size = New System.Drawing.Size(196, 19)
        Me.From.TabIndex = 1
        '
        'ReplyTo
        '
        Me.ReplyTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "ReplyTo", True))
        Me.ReplyTo.Location = New System.Drawing.Point(319, 31)
        Me.ReplyTo.MaxLength = 64
        Me.ReplyTo.Name = "ReplyTo"
        Me.ReplyTo.Size = New System.Drawing.Size(196, 19)
        Me.ReplyTo.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(20, 12)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "To:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 109)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 12)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Bcc:"
        '
        '_To
        '
        Me._To.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "To", True))
        Me._To.Location = New System.Drawing.Point(57, 56)
        Me._To.MaxLength = 255
        Me._To.Name = "_To"
        Me._To.Size = New System.Drawing.Size(458, 19)
        Me._To.TabIndex = 7
        '
        'Cc
        '
        Me.Cc.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "Cc", True))
        Me.Cc.Location = New System.Drawing.Point(57, 81)
        Me.Cc.MaxLength = 255
        Me.Cc.Name = "Cc"
        Me.Cc.Size = New System.Drawing.Size(458, 19)
        Me.Cc.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 12)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Cc:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.ZipPass)
        Me.TabPage3.Controls.Add(Me.Label55)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.chkPackAll9_)
        Me.TabPage3.Controls.Add(Me.chkPackFile9_)
        Me.TabPage3.Controls.Add(Me.chkPackAll8_)
        Me.TabPage3.Controls.Add(Me.chkPackFile8_)
        Me.TabPage3.Controls.Add(Me.chkPackAll7_)
        Me.TabPage3.Controls.Add(Me.chkPackFile7_)
        Me.TabPage3.Controls.Add(Me.chkPackAll6_)
        Me.TabPage3.Controls.Add(Me.chkPackFile6_)
        Me.TabPage3.Controls.Add(Me.chkPackAll5_)
        Me.TabPage3.Controls.Add(Me.chkPackFile5_)
        Me.TabPage3.Controls.Add(Me.chkPackAll4_)
        Me.TabPage3.Controls.Add(Me.chkPackFile4_)
        Me.TabPage3.Controls.Add(Me.chkPackAll3_)
        Me.TabPage3.Controls.Add(Me.chkPackFile3_)
        Me.TabPage3.Controls.Add(Me.chkPackAll2_)
        Me.TabPage3.Controls.Add(Me.chkPackFile2_)
        Me.TabPage3.Controls.Add(Me.chkPackAll1_)
        Me.TabPage3.Controls.Add(Me.chkPackFile1_)
        Me.TabPage3.Controls.Add(Me.chkPackAll0_)
        Me.TabPage3.Controls.Add(Me.chkPackFile0_)
        Me.TabPage3.Controls.Add(Me.btnForFile9)
        Me.TabPage3.Controls.Add(Me.btnForFile8)
        Me.TabPage3.Controls.Add(Me.btnForFile7)
        Me.TabPage3.Controls.Add(Me.btnForFile6)
        Me.TabPage3.Controls.Add(Me.btnForFile5)
        Me.TabPage3.Controls.Add(Me.btnForFile4)
        Me.TabPage3.Controls.Add(Me.btnForFile3)
        Me.TabPage3.Controls.Add(Me.btnForFile2)
        Me.TabPage3.Controls.Add(Me.btnForFile1)
        Me.TabPage3.Controls.Add(Me.btnForFile0)
        Me.TabPage3.Controls.Add(Me.SendID2)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.File9)
        Me.TabPage3.Controls.Add(Me.File8)
        Me.TabPage3.Controls.Add(Me.File7)
        Me.TabPage3.Controls.Add(Me.File6)
        Me.TabPage3.Controls.Add(Me.File5)
        Me.TabPage3.Controls.Add(Me.File4)
        Me.TabPage3.Controls.Add(Me.File3)
        Me.TabPage3.Controls.Add(Me.File2)
        Me.TabPage3.Controls.Add(Me.File1)
        Me.TabPage3.Controls.Add(Me.File0)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me._To2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(521, 331)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "個別詳細(添付ファイル)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 34)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(48, 12)
        Me.Label59.TabIndex = 80
        Me.Label59.Text = "ZipPass:"
        '
        'ZipPass
        '
        Me.ZipPass.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "ZipPass", True))
        Me.ZipPass.Location = New System.Drawing.Point(57, 31)
        Me.ZipPass.MaxLength = 64
        Me.ZipPass.Name = "ZipPass"
        Me.ZipPass.Size = New System.Drawing.Size(396, 19)
        Me.ZipPass.TabIndex = 79
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(498, 22)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(17, 54)
        Me.Label55.TabIndex = 74
        Me.Label55.Text = "個別圧縮"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(477, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 54)
        Me.Label54.TabIndex = 73
        Me.Label54.Text = "書庫圧縮"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chkPackAll9_
        '
        Me.chkPackAll9_.AutoSize = True
        Me.chkPackAll9_.Enabled = False
        Me.chkPackAll9_.Location = New System.Drawing.Point(479, 309)
        Me.chkPackAll9_.Name = "chkPackAll9_"
        Me.chkPackAll9_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll9_.TabIndex = 72
        Me.chkPackAll9_.UseVisualStyleBackColor = True
        '
        'chkPackFile9_
        '
        Me.chkPackFile9_.AutoSize = True
        Me.chkPackFile9_.Enabled = False
        Me.chkPackFile9_.Location = New System.Drawing.Point(500, 309)
        Me.chkPackFile9_.Name = "chkPackFile9_"
        Me.chkPackFile9_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile9_.TabIndex = 71
        Me.chkPackFile9_.UseVisualStyleBackColor = True
        '
        'chkPackAll8_
        '
        Me.chkPackAll8_.AutoSize = True
        Me.chkPackAll8_.Enabled = False
        Me.chkPackAll8_.Location = New System.Drawing.Point(479, 284)
        Me.chkPackAll8_.Name = "chkPackAll8_"
        Me.chkPackAll8_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll8_.TabIndex = 70
        Me.chkPackAll8_.UseVisualStyleBackColor = True
        '
        'chkPackFile8_
        '
        Me.chkPackFile8_.AutoSize = True
        Me.chkPackFile8_.Enabled = False
        Me.chkPackFile8_.Location = New System.Drawing.Point(500, 284)
        Me.chkPackFile8_.Name = "chkPackFile8_"
        Me.chkPackFile8_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile8_.TabIndex = 69
        Me.chkPackFile8_.UseVisualStyleBackColor = True
        '
        'chkPackAll7_
        '
        Me.chkPackAll7_.AutoSize = True
        Me.chkPackAll7_.Enabled = False
        Me.chkPackAll7_.Location = New System.Drawing.Point(479, 259)
        Me.chkPackAll7_.Name = "chkPackAll7_"
        Me.chkPackAll7_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll7_.TabIndex = 68
        Me.chkPackAll7_.UseVisualStyleBackColor = True
        '
        'chkPackFile7_
        '
        Me.chkPackFile7_.AutoSize = True
        Me.chkPackFile7_.Enabled = False
        Me.chkPackFile7_.Location = New System.Drawing.Point(500, 259)
        Me.chkPackFile7_.Name = "chkPackFile7_"
        Me.chkPackFile7_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile7_.TabIndex = 67
        Me.chkPackFile7_.UseVisualStyleBackColor = True
        '
        'chkPackAll6_
        '
        Me.chkPackAll6_.AutoSize = True
        Me.chkPackAll6_.Enabled = False
        Me.chkPackAll6_.Location = New System.Drawing.Point(479, 234)
        Me.chkPackAll6_.Name = "chkPackAll6_"
        Me.chkPackAll6_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll6_.TabIndex = 66
        Me.chkPackAll6_.UseVisualStyleBackColor = True
        '
        'chkPackFile6_
        '
        Me.chkPackFile6_.AutoSize = True
        Me.chkPackFile6_.Enabled = False
        Me.chkPackFile6_.Location = New System.Drawing.Point(500, 234)
        Me.chkPackFile6_.Name = "chkPackFile6_"
        Me.chkPackFile6_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile6_.TabIndex = 65
        Me.chkPackFile6_.UseVisualStyleBackColor = True
        '
        'chkPackAll5_
        '
        Me.chkPackAll5_.AutoSize = True
        Me.chkPackAll5_.Enabled = False
        Me.chkPackAll5_.Location = New System.Drawing.Point(479, 209)
        Me.chkPackAll5_.Name = "chkPackAll5_"
        Me.chkPackAll5_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll5_.TabIndex = 64
        Me.chkPackAll5_.UseVisualStyleBackColor = True
        '
        'chkPackFile5_
        '
        Me.chkPackFile5_.AutoSize = True
        Me.chkPackFile5_.Enabled = False
        Me.chkPackFile5_.Location = New System.Drawing.Point(500, 209)
        Me.chkPackFile5_.Name = "chkPackFile5_"
        Me.chkPackFile5_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile5_.TabIndex = 63
        Me.chkPackFile5_.UseVisualStyleBackColor = True
        '
        'chkPackAll4_
        '
        Me.chkPackAll4_.AutoSize = True
        Me.chkPackAll4_.Enabled = False
        Me.chkPackAll4_.Location = New System.Drawing.Point(479, 184)
        Me.chkPackAll4_.Name = "chkPackAll4_"
        Me.chkPackAll4_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll4_.TabIndex = 62
        Me.chkPackAll4_.UseVisualStyleBackColor = True
        '
        'chkPackFile4_
        '
        Me.chkPackFile4_.AutoSize = True
        Me.chkPackFile4_.Enabled = False
        Me.chkPackFile4_.Location = New System.Drawing.Point(500, 184)
        Me.chkPackFile4_.Name = "chkPackFile4_"
        Me.chkPackFile4_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile4_.TabIndex = 61
        Me.chkPackFile4_.UseVisualStyleBackColor = True
        '
        'chkPackAll3_
        '
        Me.chkPackAll3_.AutoSize = True
        Me.chkPackAll3_.Enabled = False
        Me.chkPackAll3_.Location = New System.Drawing.Point(479, 159)
        Me.chkPackAll3_.Name = "chkPackAll3_"
        Me.chkPackAll3_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll3_.TabIndex = 60
        Me.chkPackAll3_.UseVisualStyleBackColor = True
        '
        'chkPackFile3_
        '
        Me.chkPackFile3_.AutoSize = True
        Me.chkPackFile3_.Enabled = False
        Me.chkPackFile3_.Location = New System.Drawing.Point(500, 159)
        Me.chkPackFile3_.Name = "chkPackFile3_"
        Me.chkPackFile3_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile3_.TabIndex = 59
        Me.chkPackFile3_.UseVisualStyleBackColor = True
        '
        'chkPackAll2_
        '
        Me.chkPackAll2_.AutoSize = True
        Me.chkPackAll2_.Enabled = False
        Me.chkPackAll2_.Location = New System.Drawing.Point(479, 134)
        Me.chkPackAll2_.Name = "chkPackAll2_"
        Me.chkPackAll2_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll2_.TabIndex = 58
        Me.chkPackAll2_.UseVisualStyleBackColor = True
        '
        'chkPackFile2_
        '
        Me.chkPackFile2_.AutoSize = True
        Me.chkPackFile2_.Enabled = False
        Me.chkPackFile2_.Location = New System.Drawing.Point(500, 134)
        Me.chkPackFile2_.Name = "chkPackFile2_"
        Me.chkPackFile2_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile2_.TabIndex = 57
        Me.chkPackFile2_.UseVisualStyleBackColor = True
        '
        'chkPackAll1_
        '
        Me.chkPackAll1_.AutoSize = True
        Me.chkPackAll1_.Enabled = False
        Me.chkPackAll1_.Location = New System.Drawing.Point(479, 109)
        Me.chkPackAll1_.Name = "chkPackAll1_"
        Me.chkPackAll1_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll1_.TabIndex = 56
        Me.chkPackAll1_.UseVisualStyleBackColor = True
        '
        'chkPackFile1_
        '
        Me.chkPackFile1_.AutoSize = True
        Me.chkPackFile1_.Enabled = False
        Me.chkPackFile1_.Location = New System.Drawing.Point(500, 109)
        Me.chkPackFile1_.Name = "chkPackFile1_"
        Me.chkPackFile1_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile1_.TabIndex = 55
        Me.chkPackFile1_.UseVisualStyleBackColor = True
        '
        'chkPackAll0_
        '
        Me.chkPackAll0_.AutoSize = True
        Me.chkPackAll0_.Enabled = False
        Me.chkPackAll0_.Location = New System.Drawing.Point(479, 84)
        Me.chkPackAll0_.Name = "chkPackAll0_"
        Me.chkPackAll0_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackAll0_.TabIndex = 54
        Me.chkPackAll0_.UseVisualStyleBackColor = True
        '
        'chkPackFile0_
        '
        Me.chkPackFile0_.AutoSize = True
        Me.chkPackFile0_.Enabled = False
        Me.chkPackFile0_.Location = New System.Drawing.Point(500, 84)
        Me.chkPackFile0_.Name = "chkPackFile0_"
        Me.chkPackFile0_.Size = New System.Drawing.Size(15, 14)
        Me.chkPackFile0_.TabIndex = 53
        Me.chkPackFile0_.UseVisualStyleBackColor = True
        '
        'btnForFile9
        '
        Me.btnForFile9.Location = New System.Drawing.Point(455, 306)
        Me.btnForFile9.Name = "btnForFile9"
        Me.btnForFile9.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile9.TabIndex = 33
        Me.btnForFile9.Text = "..."
        Me.btnForFile9.UseVisualStyleBackColor = True
        '
        'btnForFile8
        '
        Me.btnForFile8.Location = New System.Drawing.Point(455, 281)
        Me.btnForFile8.Name = "btnForFile8"
        Me.btnForFile8.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile8.TabIndex = 30
        Me.btnForFile8.Text = "..."
        Me.btnForFile8.UseVisualStyleBackColor = True
        '
        'btnForFile7
        '
        Me.btnForFile7.Location = New System.Drawing.Point(455, 256)
        Me.btnForFile7.Name = "btnForFile7"
        Me.btnForFile7.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile7.TabIndex = 27
        Me.btnForFile7.Text = "..."
        Me.btnForFile7.UseVisualStyleBackColor = True
        '
        'btnForFile6
        '
        Me.btnForFile6.Location = New System.Drawing.Point(455, 231)
        Me.btnForFile6.Name = "btnForFile6"
        Me.btnForFile6.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile6.TabIndex = 24
        Me.btnForFile6.Text = "..."
        Me.btnForFile6.UseVisualStyleBackColor = True
        '
        'btnForFile5
        '
        Me.btnForFile5.Location = New System.Drawing.Point(455, 206)
        Me.btnForFile5.Name = "btnForFile5"
        Me.btnForFile5.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile5.TabIndex = 21
        Me.btnForFile5.Text = "..."
        Me.btnForFile5.UseVisualStyleBackColor = True
        '
        'btnForFile4
        '
        Me.btnForFile4.Location = New System.Drawing.Point(455, 181)
        Me.btnForFile4.Name = "btnForFile4"
        Me.btnForFile4.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile4.TabIndex = 18
        Me.btnForFile4.Text = "..."
        Me.btnForFile4.UseVisualStyleBackColor = True
        '
        'btnForFile3
        '
        Me.btnForFile3.Location = New System.Drawing.Point(455, 156)
        Me.btnForFile3.Name = "btnForFile3"
        Me.btnForFile3.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile3.TabIndex = 15
        Me.btnForFile3.Text = "..."
        Me.btnForFile3.UseVisualStyleBackColor = True
        '
        'btnForFile2
        '
        Me.btnForFile2.Location = New System.Drawing.Point(455, 131)
        Me.btnForFile2.Name = "btnForFile2"
        Me.btnForFile2.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile2.TabIndex = 12
        Me.btnForFile2.Text = "..."
        Me.btnForFile2.UseVisualStyleBackColor = True
        '
        'btnForFile1
        '
        Me.btnForFile1.Location = New System.Drawing.Point(455, 106)
        Me.btnForFile1.Name = "btnForFile1"
        Me.btnForFile1.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile1.TabIndex = 9
        Me.btnForFile1.Text = "..."
        Me.btnForFile1.UseVisualStyleBackColor = True
        '
        'btnForFile0
        '
        Me.btnForFile0.Location = New System.Drawing.Point(455, 81)
        Me.btnForFile0.Name = "btnForFile0"
        Me.btnForFile0.Size = New System.Drawing.Size(18, 18)
        Me.btnForFile0.TabIndex = 6
        Me.btnForFile0.Text = "..."
        Me.btnForFile0.UseVisualStyleBackColor = True
        '
        'SendID2
        '
        Me.SendID2.BackColor = System.Drawing.SystemColors.Control
        Me.SendID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendID2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "SendID", True))
        Me.SendID2.Location = New System.Drawing.Point(57, 6)
        Me.SendID2.MaxLength = 255
        Me.SendID2.Name = "SendID2"
        Me.SendID2.ReadOnly = True
        Me.SendID2.Size = New System.Drawing.Size(222, 19)
        Me.SendID2.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 12)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "SendID:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 309)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(32, 12)
        Me.Label33.TabIndex = 31
        Me.Label33.Text = "File9:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 284)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 12)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "File8:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 259)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(32, 12)
        Me.Label31.TabIndex = 25
        Me.Label31.Text = "File7:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 234)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(32, 12)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "File6:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 209)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 12)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "File5:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 184)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 12)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "File4:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 159)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 12)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "File3:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 134)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 12)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "File2:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 109)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 12)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "File1:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 12)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "File0:"
        '
        'File9
        '
        Me.File9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File9", True))
        Me.File9.Location = New System.Drawing.Point(57, 306)
        Me.File9.MaxLength = 255
        Me.File9.Name = "File9"
        Me.File9.Size = New System.Drawing.Size(396, 19)
        Me.File9.TabIndex = 32
        '
        'File8
        '
        Me.File8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File8", True))
        Me.File8.Location = New System.Drawing.Point(57, 281)
        Me.File8.MaxLength = 255
        Me.File8.Name = "File8"
        Me.File8.Size = New System.Drawing.Size(396, 19)
        Me.File8.TabIndex = 29
        '
        'File7
        '
        Me.File7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File7", True))
        Me.File7.Location = New System.Drawing.Point(57, 256)
        Me.File7.MaxLength = 255
        Me.File7.Name = "File7"
        Me.File7.Size = New System.Drawing.Size(396, 19)
        Me.File7.TabIndex = 26
        '
        'File6
        '
        Me.File6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File6", True))
        Me.File6.Location = New System.Drawing.Point(57, 231)
        Me.File6.MaxLength = 255
        Me.File6.Name = "File6"
        Me.File6.Size = New System.Drawing.Size(396, 19)
        Me.File6.TabIndex = 23
        '
        'File5
        '
        Me.File5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File5", True))
        Me.File5.Location = New System.Drawing.Point(57, 206)
        Me.File5.MaxLength = 255
        Me.File5.Name = "File5"
        Me.File5.Size = New System.Drawing.Size(396, 19)
        Me.File5.TabIndex = 20
        '
        'File4
        '
        Me.File4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File4", True))
        Me.File4.Location = New System.Drawing.Point(57, 181)
        Me.File4.MaxLength = 255
        Me.File4.Name = "File4"
        Me.File4.Size = New System.Drawing.Size(396, 19)
        Me.File4.TabIndex = 17
        '
        'File3
        '
        Me.File3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File3", True))
        Me.File3.Location = New System.Drawing.Point(57, 156)
        Me.File3.MaxLength = 255
        Me.File3.Name = "File3"
        Me.File3.Size = New System.Drawing.Size(396, 19)
        Me.File3.TabIndex = 14
        '
        'File2
        '
        Me.File2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File2", True))
        Me.File2.Location = New System.Drawing.Point(57, 131)
        Me.File2.MaxLength = 255
        Me.File2.Name = "File2"
        Me.File2.Size = New System.Drawing.Size(396, 19)
        Me.File2.TabIndex = 11
        '
        'File1
        '
        Me.File1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File1", True))
        Me.File1.Location = New System.Drawing.Point(57, 106)
        Me.File1.MaxLength = 255
        Me.File1.Name = "File1"
        Me.File1.Size = New System.Drawing.Size(396, 19)
        Me.File1.TabIndex = 8
        '
        'File0
        '
        Me.File0.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "File0", True))
        Me.File0.Location = New System.Drawing.Point(57, 81)
        Me.File0.MaxLength = 255
        Me.File0.Name = "File0"
        Me.File0.Size = New System.Drawing.Size(396, 19)
        Me.File0.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "To:"
        '
        '_To2
        '
        Me._To2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._To2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "To", True))
        Me._To2.Location = New System.Drawing.Point(57, 56)
        Me._To2.Name = "_To2"
        Me._To2.ReadOnly = True
        Me._To2.Size = New System.Drawing.Size(396, 19)
        Me._To2.TabIndex = 3
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.SendState)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.SendID3)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.SendLog)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me._To3)
        Me.TabPage4.Controls.Add(Me.MessageID)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(521, 331)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "個別詳細(送信ログ)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'SendState
        '
        Me.SendState.BackColor = System.Drawing.SystemColors.Control
        Me.SendState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendState.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "StateSend", True))
        Me.SendState.Location = New System.Drawing.Point(57, 56)
        Me.SendState.MaxLength = 255
        Me.SendState.Name = "SendState"
        Me.SendState.ReadOnly = True
        Me.SendState.Size = New System.Drawing.Size(44, 19)
        Me.SendState.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 59)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 12)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "State:"
        '
        'SendID3
        '
        Me.SendID3.BackColor = System.Drawing.SystemColors.Control
        Me.SendID3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendID3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "SendID", True))
        Me.SendID3.Location = New System.Drawing.Point(57, 6)
        Me.SendID3.MaxLength = 255
        Me.SendID3.Name = "SendID3"
        Me.SendID3.ReadOnly = True
        Me.SendID3.Size = New System.Drawing.Size(222, 19)
        Me.SendID3.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 12)
        Me.Label37.TabIndex = 4
        Me.Label37.Text = "SendID:"
        '
        'SendLog
        '
        Me.SendLog.BackColor = System.Drawing.SystemColors.Info
        Me.SendLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SendLog.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "SendLog", True))
        Me.SendLog.Location = New System.Drawing.Point(57, 81)
        Me.SendLog.MaxLength = 255
        Me.SendLog.Multiline = True
        Me.SendLog.Name = "SendLog"
        Me.SendLog.ReadOnly = True
        Me.SendLog.Size = New System.Drawing.Size(458, 244)
        Me.SendLog.TabIndex = 9
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 84)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 12)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "SendLog:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 12)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "To:"
        '
        '_To3
        '
        Me._To3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._To3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "To", True))
        Me._To3.Location = New System.Drawing.Point(57, 31)
        Me._To3.MaxLength = 255
        Me._To3.Name = "_To3"
        Me._To3.ReadOnly = True
        Me._To3.Size = New System.Drawing.Size(458, 19)
        Me._To3.TabIndex = 7
        '
        'MessageID
        '
        Me.MessageID.BackColor = System.Drawing.SystemColors.Control
        Me.MessageID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MessageID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.SendListBindingSource, "MessageID", True))
        Me.MessageID.Location = New System.Drawing.Point(176, 56)
        Me.MessageID.MaxLength = 255
        Me.MessageID.Name = "MessageID"
        Me.MessageID.Size = New System.Drawing.Size(339, 19)
        Me.MessageID.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(107, 59)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 12)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "MessageID:"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Label63)
        Me.TabPage6.Controls.Add(Me.txtDomainName)
        Me.TabPage6.Controls.Add(Me.btnSettingPath)
        Me.TabPage6.Controls.Add(Me.Label62)
        Me.TabPage6.Controls.Add(Me.txtSettingPath)
        Me.TabPage6.Controls.Add(Me.LicenseListDataGridView)
        Me.TabPage6.Controls.Add(Me.btnAddLicence)
        Me.TabPage6.Controls.Add(Me.Label61)
        Me.TabPage6.Controls.Add(Me.txtLicencedCode)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(521, 331)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "ユーザー設定"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(7, 9)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(43, 12)
        Me.Label63.TabIndex = 9
        Me.Label63.Text = "Domain"
        '
        'txtDomainName
        '
        Me.txtDomainName.Location = New System.Drawing.Point(56, 6)
        Me.txtDomainName.MaxLength = 64
        Me.txtDomainName.Name = "txtDomainName"
        Me.txtDomainName.Size = New System.Drawing.Size(136, 19)
        Me.txtDomainName.TabIndex = 8
        '
        'btnSettingPath
        '
        Me.btnSettingPath.Location = New System.Drawing.Point(497, 306)
        Me.btnSettingPath.Name = "btnSettingPath"
        Me.btnSettingPath.Size = New System.Drawing.Size(18, 18)
        Me.btnSettingPath.TabIndex = 7
        Me.btnSettingPath.Text = "..."
        Me.btnSettingPath.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(7, 309)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(90, 12)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "設定保存フォルダ:"
        '
        'txtSettingPath
        '
        Me.txtSettingPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtSettingPath_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtSettingPath.Location = New System.Drawing.Point(103, 305)
        Me.txtSettingPath.Name = "txtSettingPath"
        Me.txtSettingPath.Size = New System.Drawing.Size(388, 19)
        Me.txtSettingPath.TabIndex = 4
        Me.txtSettingPath.Text = My.MySettings.Default.MainForm_txtSettingPath_Text
        '
        'LicenseListDataGridView
        '
        Me.LicenseListDataGridView.AllowUserToAddRows = False
        Me.LicenseListDataGridView.AutoGenerateColumns = False
        Me.LicenseListDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DomainNameDataGridViewTextBoxColumn, Me.LicenseCodeDataGridViewTextBoxColumn, Me.InsertDTDataGridViewTextBoxColumn1, Me.UpdateDTDataGridViewTextBoxColumn1, Me.ComputerNameDataGridViewTextBoxColumn1, Me.UserNameDataGridViewTextBoxColumn1})
        Me.LicenseListDataGridView.DataSource = Me.LicenseListBindingSource
        Me.LicenseListDataGridView.Location = New System.Drawing.Point(7, 31)
        Me.LicenseListDataGridView.Name = "LicenseListDataGridView"
        Me.LicenseListDataGridView.ReadOnly = True
        Me.LicenseListDataGridView.RowTemplate.Height = 21
        Me.LicenseListDataGridView.Size = New System.Drawing.Size(508, 268)
        Me.LicenseListDataGridView.TabIndex = 3
        '
        'DomainNameDataGridViewTextBoxColumn
        '
        Me.DomainNameDataGridViewTextBoxColumn.DataPropertyName = "DomainName"
        Me.DomainNameDataGridViewTextBoxColumn.HeaderText = "DomainName"
        Me.DomainNameDataGridViewTextBoxColumn.Name = "DomainNameDataGridViewTextBoxColumn"
        Me.DomainNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LicenseCodeDataGridViewTextBoxColumn
        '
        Me.LicenseCodeDataGridViewTextBoxColumn.DataPropertyName = "LicenseCode"
        Me.LicenseCodeDataGridViewTextBoxColumn.HeaderText = "LicenseCode"
        Me.LicenseCodeDataGridViewTextBoxColumn.Name = "LicenseCodeDataGridViewTextBoxColumn"
        Me.LicenseCodeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'InsertDTDataGridViewTextBoxColumn1
        '
        Me.InsertDTDataGridViewTextBoxColumn1.DataPropertyName = "InsertDT"
        Me.InsertDTDataGridViewTextBoxColumn1.HeaderText = "InsertDT"
        Me.InsertDTDataGridViewTextBoxColumn1.Name = "InsertDTDataGridViewTextBoxColumn1"
        Me.InsertDTDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'UpdateDTDataGridViewTextBoxColumn1
        '
        Me.UpdateDTDataGridViewTextBoxColumn1.DataPropertyName = "UpdateDT"
        Me.UpdateDTDataGridViewTextBoxColumn1.HeaderText = "UpdateDT"
        Me.UpdateDTDataGridViewTextBoxColumn1.Name = "UpdateDTDataGridViewTextBoxColumn1"
        Me.UpdateDTDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'ComputerNameDataGridViewTextBoxColumn1
        '
        Me.ComputerNameDataGridViewTextBoxColumn1.DataPropertyName = "ComputerName"
        Me.ComputerNameDataGridViewTextBoxColumn1.HeaderText = "ComputerName"
        Me.ComputerNameDataGridViewTextBoxColumn1.Name = "ComputerNameDataGridViewTextBoxColumn1"
        Me.ComputerNameDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'UserNameDataGridViewTextBoxColumn1
        '
        Me.UserNameDataGridViewTextBoxColumn1.DataPropertyName = "UserName"
        Me.UserNameDataGridViewTextBoxColumn1.HeaderText = "UserName"
        Me.UserNameDataGridViewTextBoxColumn1.Name = "UserNameDataGridViewTextBoxColumn1"
        Me.UserNameDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'LicenseListBindingSource
        '
        Me.LicenseListBindingSource.DataMember = "LicenseList"
        Me.LicenseListBindingSource.DataSource = Me.MyDBDataSet
        '
        'btnAddLicence
        '
        Me.btnAddLicence.Location = New System.Drawing.Point(464, 6)
        Me.btnAddLicence.Name = "btnAddLicence"
        Me.btnAddLicence.Size = New System.Drawing.Size(51, 19)
        Me.btnAddLicence.TabIndex = 2
        Me.btnAddLicence.Text = "追加"
        Me.btnAddLicence.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(198, 9)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(72, 12)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = "LicenseCode:"
        '
        'txtLicencedCode
        '
        Me.txtLicencedCode.Location = New System.Drawing.Point(276, 6)
        Me.txtLicencedCode.MaxLength = 44
        Me.txtLicencedCode.Name = "txtLicencedCode"
        Me.txtLicencedCode.Size = New System.Drawing.Size(172, 19)
        Me.txtLicencedCode.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnSendListClear)
        Me.GroupBox3.Controls.Add(Me.btnImportPath)
        Me.GroupBox3.Controls.Add(Me.txtImportPath)
        Me.GroupBox3.Controls.Add(Me.grdSendList)
        Me.GroupBox3.Controls.Add(Me.btnImport)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 391)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(791, 128)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "送信リスト"
        '
        'btnSendListClear
        '
        Me.btnSendListClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendListClear.Location = New System.Drawing.Point(699, 18)
        Me.btnSendListClear.Name = "btnSendListClear"
        Me.btnSendListClear.Size = New System.Drawing.Size(81, 23)
        Me.btnSendListClear.TabIndex = 4
        Me.btnSendListClear.Text = "クリア"
        Me.btnSendListClear.UseVisualStyleBackColor = True
        '
        'btnImportPath
        '
        Me.btnImportPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportPath.Location = New System.Drawing.Point(577, 20)
        Me.btnImportPath.Name = "btnImportPath"
        Me.btnImportPath.Size = New System.Drawing.Size(18, 18)
        Me.btnImportPath.TabIndex = 1
        Me.btnImportPath.Text = "..."
        Me.btnImportPath.UseVisualStyleBackColor = True
        '
        'txtImportPath
        '
        Me.txtImportPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImportPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtImportPath_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtImportPath.Location = New System.Drawing.Point(6, 20)
        Me.txtImportPath.MaxLength = 255
        Me.txtImportPath.Name = "txtImportPath"
        Me.txtImportPath.Size = New System.Drawing.Size(571, 19)
        Me.txtImportPath.TabIndex = 0
        Me.txtImportPath.Text = My.MySettings.Default.MainForm_txtImportPath_Text
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(602, 525)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(89, 23)
        Me.btnExport.TabIndex = 11
        Me.btnExport.Text = "送信リスト出力"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnExportPath
        '
        Me.btnExportPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportPath.Location = New System.Drawing.Point(579, 527)
        Me.btnExportPath.Name = "btnExportPath"
        Me.btnExportPath.Size = New System.Drawing.Size(18, 18)
        Me.btnExportPath.TabIndex = 10
        Me.btnExportPath.Text = "..."
        Me.btnExportPath.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(256, 530)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(66, 12)
        Me.Label53.TabIndex = 15
        Me.Label53.Text = "出力フォルダ:"
        '
        'txtExportPath
        '
        Me.txtExportPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MainForm_txtExportPath_Text", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtExportPath.Location = New System.Drawing.Point(328, 527)
        Me.txtExportPath.MaxLength = 255
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.Size = New System.Drawing.Size(249, 19)
        Me.txtExportPath.TabIndex = 9
        Me.txtExportPath.Text = My.MySettings.Default.MainForm_txtExportPath_Text
        '
        'SendListTableAdapter
        '
        Me.SendListTableAdapter.ClearBeforeFill = True
        '
        'LicenseListTableAdapter
        '
        Me.LicenseListTableAdapter.ClearBeforeFill = True
        '
        'StateSendDataGridViewTextBoxColumn
        '
        Me.StateSendDataGridViewTextBoxColumn.DataPropertyName = "StateSend"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.NullValue = False
        Me.StateSendDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.StateSendDataGridViewTextBoxColumn.FalseValue = "0"
        Me.StateSendDataGridViewTextBoxColumn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StateSendDataGridViewTextBoxColumn.HeaderText = "StateSend"
        Me.StateSendDataGridViewTextBoxColumn.Name = "StateSendDataGridViewTextBoxColumn"
        Me.StateSendDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateSendDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StateSendDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.StateSendDataGridViewTextBoxColumn.TrueValue = "1"
        Me.StateSendDataGridViewTextBoxColumn.Width = 20
        '
        'MessageIDDataGridViewTextBoxColumn
        '
        Me.MessageIDDataGridViewTextBoxColumn.DataPropertyName = "MessageID"
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MessageIDDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.MessageIDDataGridViewTextBoxColumn.HeaderText = "MessageID"
        Me.MessageIDDataGridViewTextBoxColumn.Name = "MessageIDDataGridViewTextBoxColumn"
        Me.MessageIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.MessageIDDataGridViewTextBoxColumn.Width = 65
        '
        'SendIDDataGridViewTextBoxColumn
        '
        Me.SendIDDataGridViewTextBoxColumn.DataPropertyName = "SendID"
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendIDDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.SendIDDataGridViewTextBoxColumn.HeaderText = "SendID"
        Me.SendIDDataGridViewTextBoxColumn.Name = "SendIDDataGridViewTextBoxColumn"
        Me.SendIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.SendIDDataGridViewTextBoxColumn.Width = 45
        '
        'ToDataGridViewTextBoxColumn
        '
        Me.ToDataGridViewTextBoxColumn.DataPropertyName = "To"
        Me.ToDataGridViewTextBoxColumn.HeaderText = "To"
        Me.ToDataGridViewTextBoxColumn.MaxInputLength = 255
        Me.ToDataGridViewTextBoxColumn.Name = "ToDataGridViewTextBoxColumn"
        Me.ToDataGridViewTextBoxColumn.Width = 200
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CC"
        Me.DataGridViewTextBoxColumn1.HeaderText = "CC"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 256
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'BccDataGridViewTextBoxColumn
        '
        Me.BccDataGridViewTextBoxColumn.DataPropertyName = "Bcc"
        Me.BccDataGridViewTextBoxColumn.HeaderText = "Bcc"
        Me.BccDataGridViewTextBoxColumn.MaxInputLength = 255
        Me.BccDataGridViewTextBoxColumn.Name = "BccDataGridViewTextBoxColumn"
        Me.BccDataGridViewTextBoxColumn.Width = 30
        '
        'FromDataGridViewTextBoxColumn
        '
        Me.FromDataGridViewTextBoxColumn.DataPropertyName = "From"
        Me.FromDataGridViewTextBoxColumn.HeaderText = "From"
        Me.FromDataGridViewTextBoxColumn.MaxInputLength = 64
        Me.FromDataGridViewTextBoxColumn.Name = "FromDataGridViewTextBoxColumn"
        Me.FromDataGridViewTextBoxColumn.Width = 40
        '
        'ReplyToDataGridViewTextBoxColumn
        '
        Me.ReplyToDataGridViewTextBoxColumn.DataPropertyName = "ReplyTo"
        Me.ReplyToDataGridViewTextBoxColumn.HeaderText = "ReplyTo"
        Me.ReplyToDataGridViewTextBoxColumn.MaxInputLength = 64
        Me.ReplyToDataGridViewTextBoxColumn.Name = "ReplyToDataGridViewTextBoxColumn"
        Me.ReplyToDataGridViewTextBoxColumn.Width = 50
        '
        'SubjectDataGridViewTextBoxColumn
        '
        Me.SubjectDataGridViewTextBoxColumn.DataPropertyName = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.HeaderText = "Subject"
        Me.SubjectDataGridViewTextBoxColumn.MaxInputLength = 64
        Me.SubjectDataGridViewTextBoxColumn.Name = "SubjectDataGridViewTextBoxColumn"
        Me.SubjectDataGridViewTextBoxColumn.Width = 50
        '
        'BodyDataGridViewTextBoxColumn
        '
        Me.BodyDataGridViewTextBoxColumn.DataPropertyName = "Body"
        Me.BodyDataGridViewTextBoxColumn.HeaderText = "Body"
        Me.BodyDataGridViewTextBoxColumn.MaxInputLength = 2000
        Me.BodyDataGridViewTextBoxColumn.Name = "BodyDataGridViewTextBoxColumn"
        Me.BodyDataGridViewTextBoxColumn.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "ZipPass"
        Me.DataGridViewTextBoxColumn3.HeaderText = "ZipPass"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 64
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'File0DataGridViewTextBoxColumn
        '
        Me.File0DataGridViewTextBoxColumn.DataPropertyName = "File0"
        Me.File0DataGridViewTextBoxColumn.HeaderText = "File0"
        Me.File0DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File0DataGridViewTextBoxColumn.Name = "File0DataGridViewTextBoxColumn"
        '
        'File1DataGridViewTextBoxColumn
        '
        Me.File1DataGridViewTextBoxColumn.DataPropertyName = "File1"
        Me.File1DataGridViewTextBoxColumn.HeaderText = "File1"
        Me.File1DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File1DataGridViewTextBoxColumn.Name = "File1DataGridViewTextBoxColumn"
        '
        'File2DataGridViewTextBoxColumn
        '
        Me.File2DataGridViewTextBoxColumn.DataPropertyName = "File2"
        Me.File2DataGridViewTextBoxColumn.HeaderText = "File2"
        Me.File2DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File2DataGridViewTextBoxColumn.Name = "File2DataGridViewTextBoxColumn"
        '
        'File3DataGridViewTextBoxColumn
        '
        Me.File3DataGridViewTextBoxColumn.DataPropertyName = "File3"
        Me.File3DataGridViewTextBoxColumn.HeaderText = "File3"
        Me.File3DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File3DataGridViewTextBoxColumn.Name = "File3DataGridViewTextBoxColumn"
        '
        'File4DataGridViewTextBoxColumn
        '
        Me.File4DataGridViewTextBoxColumn.DataPropertyName = "File4"
        Me.File4DataGridViewTextBoxColumn.HeaderText = "File4"
        Me.File4DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File4DataGridViewTextBoxColumn.Name = "File4DataGridViewTextBoxColumn"
        '
        'File5DataGridViewTextBoxColumn
        '
        Me.File5DataGridViewTextBoxColumn.DataPropertyName = "File5"
        Me.File5DataGridViewTextBoxColumn.HeaderText = "File5"
        Me.File5DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File5DataGridViewTextBoxColumn.Name = "File5DataGridViewTextBoxColumn"
        '
        'File6DataGridViewTextBoxColumn
        '
        Me.File6DataGridViewTextBoxColumn.DataPropertyName = "File6"
        Me.File6DataGridViewTextBoxColumn.HeaderText = "File6"
        Me.File6DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File6DataGridViewTextBoxColumn.Name = "File6DataGridViewTextBoxColumn"
        '
        'File7DataGridViewTextBoxColumn
        '
        Me.File7DataGridViewTextBoxColumn.DataPropertyName = "File7"
        Me.File7DataGridViewTextBoxColumn.HeaderText = "File7"
        Me.File7DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File7DataGridViewTextBoxColumn.Name = "File7DataGridViewTextBoxColumn"
        '
        'File8DataGridViewTextBoxColumn
        '
        Me.File8DataGridViewTextBoxColumn.DataPropertyName = "File8"
        Me.File8DataGridViewTextBoxColumn.HeaderText = "File8"
        Me.File8DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File8DataGridViewTextBoxColumn.Name = "File8DataGridViewTextBoxColumn"
        '
        'File9DataGridViewTextBoxColumn
        '
        Me.File9DataGridViewTextBoxColumn.DataPropertyName = "File9"
        Me.File9DataGridViewTextBoxColumn.HeaderText = "File9"
        Me.File9DataGridViewTextBoxColumn.MaxInputLength = 255
        Me.File9DataGridViewTextBoxColumn.Name = "File9DataGridViewTextBoxColumn"
        '
        'StateToDataGridViewTextBoxColumn
        '
        Me.StateToDataGridViewTextBoxColumn.DataPropertyName = "StateTo"
        Me.StateToDataGridViewTextBoxColumn.HeaderText = "StateTo"
        Me.StateToDataGridViewTextBoxColumn.Name = "StateToDataGridViewTextBoxColumn"
        Me.StateToDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateToDataGridViewTextBoxColumn.Visible = False
        '
        'StateCCDataGridViewTextBoxColumn
        '
        Me.StateCCDataGridViewTextBoxColumn.DataPropertyName = "StateCC"
        Me.StateCCDataGridViewTextBoxColumn.HeaderText = "StateCC"
        Me.StateCCDataGridViewTextBoxColumn.Name = "StateCCDataGridViewTextBoxColumn"
        Me.StateCCDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateCCDataGridViewTextBoxColumn.Visible = False
        '
        'StateBccDataGridViewTextBoxColumn
        '
        Me.StateBccDataGridViewTextBoxColumn.DataPropertyName = "StateBcc"
        Me.StateBccDataGridViewTextBoxColumn.HeaderText = "StateBcc"
        Me.StateBccDataGridViewTextBoxColumn.Name = "StateBccDataGridViewTextBoxColumn"
        Me.StateBccDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateBccDataGridViewTextBoxColumn.Visible = False
        '
        'StateFromDataGridViewTextBoxColumn
        '
        Me.StateFromDataGridViewTextBoxColumn.DataPropertyName = "StateFrom"
        Me.StateFromDataGridViewTextBoxColumn.HeaderText = "StateFrom"
        Me.StateFromDataGridViewTextBoxColumn.Name = "StateFromDataGridViewTextBoxColumn"
        Me.StateFromDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFromDataGridViewTextBoxColumn.Visible = False
        '
        'StateReplyToDataGridViewTextBoxColumn
        '
        Me.StateReplyToDataGridViewTextBoxColumn.DataPropertyName = "StateReplyTo"
        Me.StateReplyToDataGridViewTextBoxColumn.HeaderText = "StateReplyTo"
        Me.StateReplyToDataGridViewTextBoxColumn.Name = "StateReplyToDataGridViewTextBoxColumn"
        Me.StateReplyToDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateReplyToDataGridViewTextBoxColumn.Visible = False
        '
        'StateSubjectDataGridViewTextBoxColumn
        '
        Me.StateSubjectDataGridViewTextBoxColumn.DataPropertyName = "StateSubject"
        Me.StateSubjectDataGridViewTextBoxColumn.HeaderText = "StateSubject"
        Me.StateSubjectDataGridViewTextBoxColumn.Name = "StateSubjectDataGridViewTextBoxColumn"
        Me.StateSubjectDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateSubjectDataGridViewTextBoxColumn.Visible = False
        '
        'StateBodyDataGridViewTextBoxColumn
        '
        Me.StateBodyDataGridViewTextBoxColumn.DataPropertyName = "StateBody"
        Me.StateBodyDataGridViewTextBoxColumn.HeaderText = "StateBody"
        Me.StateBodyDataGridViewTextBoxColumn.Name = "StateBodyDataGridViewTextBoxColumn"
        Me.StateBodyDataGridViewTextBoxColumn.ReadOnly = True
        Me.StateBodyDataGridViewTextBoxColumn.Visible = False
        '
        'StateFile0DataGridViewTextBoxColumn
        '
        Me.StateFile0DataGridViewTextBoxColumn.DataPropertyName = "StateFile0"
        Me.StateFile0DataGridViewTextBoxColumn.HeaderText = "StateFile0"
        Me.StateFile0DataGridViewTextBoxColumn.Name = "StateFile0DataGridViewTextBoxColumn"
        Me.StateFile0DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile0DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile1DataGridViewTextBoxColumn
        '
        Me.StateFile1DataGridViewTextBoxColumn.DataPropertyName = "StateFile1"
        Me.StateFile1DataGridViewTextBoxColumn.HeaderText = "StateFile1"
        Me.StateFile1DataGridViewTextBoxColumn.Name = "StateFile1DataGridViewTextBoxColumn"
        Me.StateFile1DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile1DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile2DataGridViewTextBoxColumn
        '
        Me.StateFile2DataGridViewTextBoxColumn.DataPropertyName = "StateFile2"
        Me.StateFile2DataGridViewTextBoxColumn.HeaderText = "StateFile2"
        Me.StateFile2DataGridViewTextBoxColumn.Name = "StateFile2DataGridViewTextBoxColumn"
        Me.StateFile2DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile2DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile3DataGridViewTextBoxColumn
        '
        Me.StateFile3DataGridViewTextBoxColumn.DataPropertyName = "StateFile3"
        Me.StateFile3DataGridViewTextBoxColumn.HeaderText = "StateFile3"
        Me.StateFile3DataGridViewTextBoxColumn.Name = "StateFile3DataGridViewTextBoxColumn"
        Me.StateFile3DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile3DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile4DataGridViewTextBoxColumn
        '
        Me.StateFile4DataGridViewTextBoxColumn.DataPropertyName = "StateFile4"
        Me.StateFile4DataGridViewTextBoxColumn.HeaderText = "StateFile4"
        Me.StateFile4DataGridViewTextBoxColumn.Name = "StateFile4DataGridViewTextBoxColumn"
        Me.StateFile4DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile4DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile5DataGridViewTextBoxColumn
        '
        Me.StateFile5DataGridViewTextBoxColumn.DataPropertyName = "StateFile5"
        Me.StateFile5DataGridViewTextBoxColumn.HeaderText = "StateFile5"
        Me.StateFile5DataGridViewTextBoxColumn.Name = "StateFile5DataGridViewTextBoxColumn"
        Me.StateFile5DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile5DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile6DataGridViewTextBoxColumn
        '
        Me.StateFile6DataGridViewTextBoxColumn.DataPropertyName = "StateFile6"
        Me.StateFile6DataGridViewTextBoxColumn.HeaderText = "StateFile6"
        Me.StateFile6DataGridViewTextBoxColumn.Name = "StateFile6DataGridViewTextBoxColumn"
        Me.StateFile6DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile6DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile7DataGridViewTextBoxColumn
        '
        Me.StateFile7DataGridViewTextBoxColumn.DataPropertyName = "StateFile7"
        Me.StateFile7DataGridViewTextBoxColumn.HeaderText = "StateFile7"
        Me.StateFile7DataGridViewTextBoxColumn.Name = "StateFile7DataGridViewTextBoxColumn"
        Me.StateFile7DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile7DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile8DataGridViewTextBoxColumn
        '
        Me.StateFile8DataGridViewTextBoxColumn.DataPropertyName = "StateFile8"
        Me.StateFile8DataGridViewTextBoxColumn.HeaderText = "StateFile8"
        Me.StateFile8DataGridViewTextBoxColumn.Name = "StateFile8DataGridViewTextBoxColumn"
        Me.StateFile8DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile8DataGridViewTextBoxColumn.Visible = False
        '
        'StateFile9DataGridViewTextBoxColumn
        '
        Me.StateFile9DataGridViewTextBoxColumn.DataPropertyName = "StateFile9"
        Me.StateFile9DataGridViewTextBoxColumn.HeaderText = "StateFile9"
        Me.StateFile9DataGridViewTextBoxColumn.Name = "StateFile9DataGridViewTextBoxColumn"
        Me.StateFile9DataGridViewTextBoxColumn.ReadOnly = True
        Me.StateFile9DataGridViewTextBoxColumn.Visible = False
        '
        'ImportPathDataGridViewTextBoxColumn
        '
        Me.ImportPathDataGridViewTextBoxColumn.DataPropertyName = "ImportPath"
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImportPathDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.ImportPathDataGridViewTextBoxColumn.HeaderText = "ImportPath"
        Me.ImportPathDataGridViewTextBoxColumn.MaxInputLength = 255
        Me.ImportPathDataGridViewTextBoxColumn.Name = "ImportPathDataGridViewTextBoxColumn"
        Me.ImportPathDataGridViewTextBoxColumn.ReadOnly = True
        Me.ImportPathDataGridViewTextBoxColumn.Visible = False
        '
        'InsertDTDataGridViewTextBoxColumn
        '
        Me.InsertDTDataGridViewTextBoxColumn.DataPropertyName = "InsertDT"
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InsertDTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.InsertDTDataGridViewTextBoxColumn.HeaderText = "InsertDT"
        Me.InsertDTDataGridViewTextBoxColumn.Name = "InsertDTDataGridViewTextBoxColumn"
        Me.InsertDTDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UpdateDTDataGridViewTextBoxColumn
        '
        Me.UpdateDTDataGridViewTextBoxColumn.DataPropertyName = "UpdateDT"
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdateDTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.UpdateDTDataGridViewTextBoxColumn.HeaderText = "UpdateDT"
        Me.UpdateDTDataGridViewTextBoxColumn.Name = "UpdateDTDataGridViewTextBoxColumn"
        Me.UpdateDTDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ComputerNameDataGridViewTextBoxColumn
        '
        Me.ComputerNameDataGridViewTextBoxColumn.DataPropertyName = "ComputerName"
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComputerNameDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.ComputerNameDataGridViewTextBoxColumn.HeaderText = "ComputerName"
        Me.ComputerNameDataGridViewTextBoxColumn.Name = "ComputerNameDataGridViewTextBoxColumn"
        Me.ComputerNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'UserNameDataGridViewTextBoxColumn
        '
        Me.UserNameDataGridViewTextBoxColumn.DataPropertyName = "UserName"
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UserNameDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.UserNameDataGridViewTextBoxColumn.HeaderText = "UserName"
        Me.UserNameDataGridViewTextBoxColumn.Name = "UserNameDataGridViewTextBoxColumn"
        Me.UserNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'SendLogDataGridViewTextBoxColumn
        '
        Me.SendLogDataGridViewTextBoxColumn.DataPropertyName = "SendLog"
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SendLogDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.SendLogDataGridViewTextBoxColumn.HeaderText = "SendLog"
        Me.SendLogDataGridViewTextBoxColumn.MaxInputLength = 255
        Me.SendLogDataGridViewTextBoxColumn.Name = "SendLogDataGridViewTextBoxColumn"
        Me.SendLogDataGridViewTextBoxColumn.ReadOnly = True
        Me.SendLogDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.btnExportPath)
        Me.Controls.Add(Me.txtExportPath)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.grpPop)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.grpSmtp)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "MailAttachBooster"
        CType(Me.grdSendList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SendListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyDBDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        Me.grpSmtp.ResumeLayout(False)
        Me.grpSmtp.PerformLayout()
        Me.grpPop.ResumeLayout(False)
        Me.grpPop.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.nudPassFromSendID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.LicenseListDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LicenseListBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
