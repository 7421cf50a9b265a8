'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MyDBDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class MyDBDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableSendList As SendListDataTable
    
    Private tableLicenseList As LicenseListDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("SendList")) Is Nothing) Then
                MyBase.Tables.Add(New SendListDataTable(ds.Tables("SendList")))
            End If
            If (Not (ds.Tables("LicenseList")) Is Nothing) Then
                MyBase.Tables.Add(New LicenseListDataTable(ds.Tables("LicenseList")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SendList() As SendListDataTable
        Get
            Return Me.tableSendList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LicenseList() As LicenseListDataTable
        Get
            Return Me.tableLicenseList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As MyDBDataSet = CType(MyBase.Clone,MyDBDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("SendList")) Is Nothing) Then
                MyBase.Tables.Add(New SendListDataTable(ds.Tables("SendList")))
            End If
            If (Not (ds.Tables("LicenseList")) Is Nothing) Then
                MyBase.Tables.Add(New LicenseListDataTable(ds.Tables("LicenseList")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSendList = CType(MyBase.Tables("SendList"),SendListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSendList) Is Nothing) Then
                Me.tableSendList.InitVars
            End If
        End If
        Me.tableLicenseList = CType(MyBase.Tables("LicenseList"),LicenseListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLicenseList) Is Nothing) Then
                Me.tableLicenseList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "MyDBDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/MyDBDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSendList = New SendListDataTable
        MyBase.Tables.Add(Me.tableSendList)
        Me.tableLicenseList = New LicenseListDataTable
        MyBase.Tables.Add(Me.tableLicenseList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeSendList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLicenseList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As MyDBDataSet = New MyDBDataSet
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub SendListRowChangeEventHandler(ByVal sender As Object, ByVal e As SendListRowChangeEvent)
    
    Public Delegate Sub LicenseListRowChangeEventHandler(ByVal sender As Object, ByVal e As LicenseListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SendListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnSendID As Global.System.Data.DataColumn
        
        Private columnTo As Global.System.Data.DataColumn
        
        Private columnCC As Global.System.Data.DataColumn
        
        Private columnBcc As Global.System.Data.DataColumn
        
        Private columnFrom As Global.System.Data.DataColumn
        
        Private columnReplyTo As Global.System.Data.DataColumn
        
        Private columnSubject As Global.System.Data.DataColumn
        
        Private columnBody As Global.System.Data.DataColumn
        
        Private columnZipPass As Global.System.Data.DataColumn
        
        Private columnFile0 As Global.System.Data.DataColumn
        
        Private columnFile1 As Global.System.Data.DataColumn
        
        Private columnFile2 As Global.System.Data.DataColumn
        
        Private columnFile3 As Global.System.Data.DataColumn
        
        Private columnFile4 As Global.System.Data.DataColumn
        
        Private columnFile5 As Global.System.Data.DataColumn
        
        Private columnFile6 As Global.System.Data.DataColumn
        
        Private columnFile7 As Global.System.Data.DataColumn
        
        Private columnFile8 As Global.System.Data.DataColumn
        
        Private columnFile9 As Global.System.Data.DataColumn
        
        Private columnStateTo As Global.System.Data.DataColumn
        
        Private columnStateCC As Global.System.Data.DataColumn
        
        Private columnStateBcc As Global.System.Data.DataColumn
        
        Private columnStateFrom As Global.System.Data.DataColumn
        
        Private columnStateReplyTo As Global.System.Data.DataColumn
        
        Private columnStateSubject As Global.System.Data.DataColumn
        
        Private columnStateBody As Global.System.Data.DataColumn
        
        Private columnStateFile0 As Global.System.Data.DataColumn
        
        Private columnStateFile1 As Global.System.Data.DataColumn
        
        Private columnStateFile2 As Global.System.Data.DataColumn
        
        Private columnStateFile3 As Global.System.Data.DataColumn
        
        Private columnStateFile4 As Global.System.Data.DataColumn
        
        Private columnStateFile5 As Global.System.Data.DataColumn
        
        Private columnStateFile6 As Global.System.Data.DataColumn
        
        Private columnStateFile7 As Global.System.Data.DataColumn
        
        Private columnStateFile8 As Global.System.Data.DataColumn
        
        Private columnStateFile9 As Global.System.Data.DataColumn
        
        Private columnStateSend As Global.System.Data.DataColumn
        
        Private columnImportPath As Global.System.Data.DataColumn
        
        Private columnInsertDT As Global.System.Data.DataColumn
        
        Private columnUpdateDT As Global.System.Data.DataColumn
        
        Private columnComputerName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnSendLog As Global.System.Data.DataColumn
        
        Private columnMessageID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SendList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SendIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSendID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBcc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReplyToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReplyTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SubjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSubject
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BodyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBody
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZipPassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZipPass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property File9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFile9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateCCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateCC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateBccColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateBcc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateReplyToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateReplyTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateSubjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateSubject
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateBodyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateBody
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateFile9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateFile9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateSendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStateSend
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImportPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImportPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InsertDTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsertDT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdateDTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdateDT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComputerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComputerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SendLogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSendLog
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MessageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SendListRow
            Get
                Return CType(Me.Rows(index),SendListRow)
            End Get
        End Property
        
        Public Event SendListRowChanging As SendListRowChangeEventHandler
        
        Public Event SendListRowChanged As SendListRowChangeEventHandler
        
        Public Event SendListRowDeleting As SendListRowChangeEventHandler
        
        Public Event SendListRowDeleted As SendListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSendListRow(ByVal row As SendListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSendListRow( _
                    ByVal SendID As System.Guid,  _
                    ByVal _To As String,  _
                    ByVal CC As String,  _
                    ByVal Bcc As String,  _
                    ByVal From As String,  _
                    ByVal ReplyTo As String,  _
                    ByVal Subject As String,  _
                    ByVal Body As String,  _
                    ByVal ZipPass As String,  _
                    ByVal File0 As String,  _
                    ByVal File1 As String,  _
                    ByVal File2 As String,  _
                    ByVal File3 As String,  _
                    ByVal File4 As String,  _
                    ByVal File5 As String,  _
                    ByVal File6 As String,  _
                    ByVal File7 As String,  _
                    ByVal File8 As String,  _
                    ByVal File9 As String,  _
                    ByVal StateTo As Byte,  _
                    ByVal StateCC As Byte,  _
                    ByVal StateBcc As Byte,  _
                    ByVal StateFrom As Byte,  _
                    ByVal StateReplyTo As Byte,  _
                    ByVal StateSubject As Byte,  _
                    ByVal StateBody As Byte,  _
                    ByVal StateFile0 As Byte,  _
                    ByVal StateFile1 As Byte,  _
                    ByVal StateFile2 As Byte,  _
                    ByVal StateFile3 As Byte,  _
                    ByVal StateFile4 As Byte,  _
                    ByVal StateFile5 As Byte,  _
                    ByVal StateFile6 As Byte,  _
                    ByVal StateFile7 As Byte,  _
                    ByVal StateFile8 As Byte,  _
                    ByVal StateFile9 As Byte,  _
                    ByVal StateSend As Byte,  _
                    ByVal ImportPath As String,  _
                    ByVal InsertDT As Date,  _
                    ByVal UpdateDT As Date,  _
                    ByVal ComputerName As String,  _
                    ByVal UserName As String,  _
                    ByVal SendLog As String,  _
                    ByVal MessageID As String) As SendListRow
            Dim rowSendListRow As SendListRow = CType(Me.NewRow,SendListRow)
            Dim columnValuesArray() As Object = New Object() {SendID, _To, CC, Bcc, From, ReplyTo, Subject, Body, ZipPass, File0, File1, File2, File3, File4, File5, File6, File7, File8, File9, StateTo, StateCC, StateBcc, StateFrom, StateReplyTo, StateSubject, StateBody, StateFile0, StateFile1, StateFile2, StateFile3, StateFile4, StateFile5, StateFile6, StateFile7, StateFile8, StateFile9, StateSend, ImportPath, InsertDT, UpdateDT, ComputerName, UserName, SendLog, MessageID}
            rowSendListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSendListRow)
            Return rowSendListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySendID(ByVal SendID As System.Guid) As SendListRow
            Return CType(Me.Rows.Find(New Object() {SendID}),SendListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SendListDataTable = CType(MyBase.Clone,SendListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SendListDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSendID = MyBase.Columns("SendID")
            Me.columnTo = MyBase.Columns("To")
            Me.columnCC = MyBase.Columns("CC")
            Me.columnBcc = MyBase.Columns("Bcc")
            Me.columnFrom = MyBase.Columns("From")
            Me.columnReplyTo = MyBase.Columns("ReplyTo")
            Me.columnSubject = MyBase.Columns("Subject")
            Me.columnBody = MyBase.Columns("Body")
            Me.columnZipPass = MyBase.Columns("ZipPass")
            Me.columnFile0 = MyBase.Columns("File0")
            Me.columnFile1 = MyBase.Columns("File1")
            Me.columnFile2 = MyBase.Columns("File2")
            Me.columnFile3 = MyBase.Columns("File3")
            Me.columnFile4 = MyBase.Columns("File4")
            Me.columnFile5 = MyBase.Columns("File5")
            Me.columnFile6 = MyBase.Columns("File6")
            Me.columnFile7 = MyBase.Columns("File7")
            Me.columnFile8 = MyBase.Columns("File8")
            Me.columnFile9 = MyBase.Columns("File9")
            Me.columnStateTo = MyBase.Columns("StateTo")
            Me.columnStateCC = MyBase.Columns("StateCC")
            Me.columnStateBcc = MyBase.Columns("StateBcc")
            Me.columnStateFrom = MyBase.Columns("StateFrom")
            Me.columnStateReplyTo = MyBase.Columns("StateReplyTo")
            Me.columnStateSubject = MyBase.Columns("StateSubject")
            Me.columnStateBody = MyBase.Columns("StateBody")
            Me.columnStateFile0 = MyBase.Columns("StateFile0")
            Me.columnStateFile1 = MyBase.Columns("StateFile1")
            Me.columnStateFile2 = MyBase.Columns("StateFile2")
            Me.columnStateFile3 = MyBase.Columns("StateFile3")
            Me.columnStateFile4 = MyBase.Columns("StateFile4")
            Me.columnStateFile5 = MyBase.Columns("StateFile5")
            Me.columnStateFile6 = MyBase.Columns("StateFile6")
            Me.columnStateFile7 = MyBase.Columns("StateFile7")
            Me.columnStateFile8 = MyBase.Columns("StateFile8")
            Me.columnStateFile9 = MyBase.Columns("StateFile9")
            Me.columnStateSend = MyBase.Columns("StateSend")
            Me.columnImportPath = MyBase.Columns("ImportPath")
            Me.columnInsertDT = MyBase.Columns("InsertDT")
            Me.columnUpdateDT = MyBase.Columns("UpdateDT")
            Me.columnComputerName = MyBase.Columns("ComputerName")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnSendLog = MyBase.Columns("SendLog")
            Me.columnMessageID = MyBase.Columns("MessageID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSendID = New Global.System.Data.DataColumn("SendID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSendID)
            Me.columnTo = New Global.System.Data.DataColumn("To", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnTo.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_To")
            Me.columnTo.ExtendedProperties.Add("Generator_UserColumnName", "To")
            MyBase.Columns.Add(Me.columnTo)
            Me.columnCC = New Global.System.Data.DataColumn("CC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCC)
            Me.columnBcc = New Global.System.Data.DataColumn("Bcc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBcc)
            Me.columnFrom = New Global.System.Data.DataColumn("From", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrom)
            Me.columnReplyTo = New Global.System.Data.DataColumn("ReplyTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReplyTo)
            Me.columnSubject = New Global.System.Data.DataColumn("Subject", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubject)
            Me.columnBody = New Global.System.Data.DataColumn("Body", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBody)
            Me.columnZipPass = New Global.System.Data.DataColumn("ZipPass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipPass)
            Me.columnFile0 = New Global.System.Data.DataColumn("File0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile0)
            Me.columnFile1 = New Global.System.Data.DataColumn("File1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile1)
            Me.columnFile2 = New Global.System.Data.DataColumn("File2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile2)
            Me.columnFile3 = New Global.System.Data.DataColumn("File3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile3)
            Me.columnFile4 = New Global.System.Data.DataColumn("File4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile4)
            Me.columnFile5 = New Global.System.Data.DataColumn("File5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile5)
            Me.columnFile6 = New Global.System.Data.DataColumn("File6", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile6)
            Me.columnFile7 = New Global.System.Data.DataColumn("File7", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile7)
            Me.columnFile8 = New Global.System.Data.DataColumn("File8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile8)
            Me.columnFile9 = New Global.System.Data.DataColumn("File9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFile9)
            Me.columnStateTo = New Global.System.Data.DataColumn("StateTo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateTo)
            Me.columnStateCC = New Global.System.Data.DataColumn("StateCC", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateCC)
            Me.columnStateBcc = New Global.System.Data.DataColumn("StateBcc", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateBcc)
            Me.columnStateFrom = New Global.System.Data.DataColumn("StateFrom", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFrom)
            Me.columnStateReplyTo = New Global.System.Data.DataColumn("StateReplyTo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateReplyTo)
            Me.columnStateSubject = New Global.System.Data.DataColumn("StateSubject", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateSubject)
            Me.columnStateBody = New Global.System.Data.DataColumn("StateBody", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateBody)
            Me.columnStateFile0 = New Global.System.Data.DataColumn("StateFile0", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile0)
            Me.columnStateFile1 = New Global.System.Data.DataColumn("StateFile1", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile1)
            Me.columnStateFile2 = New Global.System.Data.DataColumn("StateFile2", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile2)
            Me.columnStateFile3 = New Global.System.Data.DataColumn("StateFile3", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile3)
            Me.columnStateFile4 = New Global.System.Data.DataColumn("StateFile4", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile4)
            Me.columnStateFile5 = New Global.System.Data.DataColumn("StateFile5", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile5)
            Me.columnStateFile6 = New Global.System.Data.DataColumn("StateFile6", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile6)
            Me.columnStateFile7 = New Global.System.Data.DataColumn("StateFile7", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile7)
            Me.columnStateFile8 = New Global.System.Data.DataColumn("StateFile8", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile8)
            Me.columnStateFile9 = New Global.System.Data.DataColumn("StateFile9", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateFile9)
            Me.columnStateSend = New Global.System.Data.DataColumn("StateSend", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStateSend)
            Me.columnImportPath = New Global.System.Data.DataColumn("ImportPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportPath)
            Me.columnInsertDT = New Global.System.Data.DataColumn("InsertDT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsertDT)
            Me.columnUpdateDT = New Global.System.Data.DataColumn("UpdateDT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdateDT)
            Me.columnComputerName = New Global.System.Data.DataColumn("ComputerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComputerName)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnSendLog = New Global.System.Data.DataColumn("SendLog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSendLog)
            Me.columnMessageID = New Global.System.Data.DataColumn("MessageID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessageID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSendID}, true))
            Me.columnSendID.AllowDBNull = false
            Me.columnSendID.ReadOnly = true
            Me.columnSendID.Unique = true
            Me.columnTo.MaxLength = 255
            Me.columnCC.MaxLength = 255
            Me.columnBcc.MaxLength = 255
            Me.columnFrom.MaxLength = 64
            Me.columnReplyTo.MaxLength = 64
            Me.columnSubject.MaxLength = 64
            Me.columnBody.MaxLength = 2000
            Me.columnZipPass.MaxLength = 64
            Me.columnFile0.MaxLength = 255
            Me.columnFile1.MaxLength = 255
            Me.columnFile2.MaxLength = 255
            Me.columnFile3.MaxLength = 255
            Me.columnFile4.MaxLength = 255
            Me.columnFile5.MaxLength = 255
            Me.columnFile6.MaxLength = 255
            Me.columnFile7.MaxLength = 255
            Me.columnFile8.MaxLength = 255
            Me.columnFile9.MaxLength = 255
            Me.columnStateTo.AllowDBNull = false
            Me.columnStateCC.AllowDBNull = false
            Me.columnStateBcc.AllowDBNull = false
            Me.columnStateFrom.AllowDBNull = false
            Me.columnStateReplyTo.AllowDBNull = false
            Me.columnStateSubject.AllowDBNull = false
            Me.columnStateBody.AllowDBNull = false
            Me.columnStateFile0.AllowDBNull = false
            Me.columnStateFile1.AllowDBNull = false
            Me.columnStateFile2.AllowDBNull = false
            Me.columnStateFile3.AllowDBNull = false
            Me.columnStateFile4.AllowDBNull = false
            Me.columnStateFile5.AllowDBNull = false
            Me.columnStateFile6.AllowDBNull = false
            Me.columnStateFile7.AllowDBNull = false
            Me.columnStateFile8.AllowDBNull = false
            Me.columnStateFile9.AllowDBNull = false
            Me.columnStateSend.AllowDBNull = false
            Me.columnImportPath.MaxLength = 255
            Me.columnInsertDT.AllowDBNull = false
            Me.columnUpdateDT.AllowDBNull = false
            Me.columnComputerName.AllowDBNull = false
            Me.columnComputerName.MaxLength = 64
            Me.columnUserName.AllowDBNull = false
            Me.columnUserName.MaxLength = 64
            Me.columnSendLog.MaxLength = 255
            Me.columnMessageID.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSendListRow() As SendListRow
            Return CType(Me.NewRow,SendListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SendListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SendListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SendListRowChangedEvent) Is Nothing) Then
                RaiseEvent SendListRowChanged(Me, New SendListRowChangeEvent(CType(e.Row,SendListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SendListRowChangingEvent) Is Nothing) Then
                RaiseEvent SendListRowChanging(Me, New SendListRowChangeEvent(CType(e.Row,SendListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SendListRowDeletedEvent) Is Nothing) Then
                RaiseEvent SendListRowDeleted(Me, New SendListRowChangeEvent(CType(e.Row,SendListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SendListRowDeletingEvent) Is Nothing) Then
                RaiseEvent SendListRowDeleting(Me, New SendListRowChangeEvent(CType(e.Row,SendListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSendListRow(ByVal row As SendListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As MyDBDataSet = New MyDBDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "SendListDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LicenseListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnDomainName As Global.System.Data.DataColumn
        
        Private columnLicenseCode As Global.System.Data.DataColumn
        
        Private columnInsertDT As Global.System.Data.DataColumn
        
        Private columnUpdateDT As Global.System.Data.DataColumn
        
        Private columnComputerName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LicenseList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DomainNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomainName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LicenseCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLicenseCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InsertDTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInsertDT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UpdateDTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUpdateDT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ComputerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComputerName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As LicenseListRow
            Get
                Return CType(Me.Rows(index),LicenseListRow)
            End Get
        End Property
        
        Public Event LicenseListRowChanging As LicenseListRowChangeEventHandler
        
        Public Event LicenseListRowChanged As LicenseListRowChangeEventHandler
        
        Public Event LicenseListRowDeleting As LicenseListRowChangeEventHandler
        
        Public Event LicenseListRowDeleted As LicenseListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLicenseListRow(ByVal row As LicenseListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLicenseListRow(ByVal DomainName As String, ByVal LicenseCode As String, ByVal InsertDT As Date, ByVal UpdateDT As Date, ByVal ComputerName As String, ByVal UserName As String) As LicenseListRow
            Dim rowLicenseListRow As LicenseListRow = CType(Me.NewRow,LicenseListRow)
            Dim columnValuesArray() As Object = New Object() {DomainName, LicenseCode, InsertDT, UpdateDT, ComputerName, UserName}
            rowLicenseListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLicenseListRow)
            Return rowLicenseListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDomainName(ByVal DomainName As String) As LicenseListRow
            Return CType(Me.Rows.Find(New Object() {DomainName}),LicenseListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LicenseListDataTable = CType(MyBase.Clone,LicenseListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LicenseListDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnDomainName = MyBase.Columns("DomainName")
            Me.columnLicenseCode = MyBase.Columns("LicenseCode")
            Me.columnInsertDT = MyBase.Columns("InsertDT")
            Me.columnUpdateDT = MyBase.Columns("UpdateDT")
            Me.columnComputerName = MyBase.Columns("ComputerName")
            Me.columnUserName = MyBase.Columns("UserName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnDomainName = New Global.System.Data.DataColumn("DomainName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomainName)
            Me.columnLicenseCode = New Global.System.Data.DataColumn("LicenseCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLicenseCode)
            Me.columnInsertDT = New Global.System.Data.DataColumn("InsertDT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsertDT)
            Me.columnUpdateDT = New Global.System.Data.DataColumn("UpdateDT", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdateDT)
            Me.columnComputerName = New Global.System.Data.DataColumn("ComputerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComputerName)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDomainName}, true))
            Me.columnDomainName.AllowDBNull = false
            Me.columnDomainName.Unique = true
            Me.columnDomainName.MaxLength = 64
            Me.columnLicenseCode.AllowDBNull = false
            Me.columnLicenseCode.MaxLength = 44
            Me.columnInsertDT.AllowDBNull = false
            Me.columnUpdateDT.AllowDBNull = false
            Me.columnComputerName.AllowDBNull = false
            Me.columnComputerName.MaxLength = 64
            Me.columnUserName.AllowDBNull = false
            Me.columnUserName.MaxLength = 64
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLicenseListRow() As LicenseListRow
            Return CType(Me.NewRow,LicenseListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LicenseListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LicenseListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LicenseListRowChangedEvent) Is Nothing) Then
                RaiseEvent LicenseListRowChanged(Me, New LicenseListRowChangeEvent(CType(e.Row,LicenseListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LicenseListRowChangingEvent) Is Nothing) Then
                RaiseEvent LicenseListRowChanging(Me, New LicenseListRowChangeEvent(CType(e.Row,LicenseListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LicenseListRowDeletedEvent) Is Nothing) Then
                RaiseEvent LicenseListRowDeleted(Me, New LicenseListRowChangeEvent(CType(e.Row,LicenseListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LicenseListRowDeletingEvent) Is Nothing) Then
                RaiseEvent LicenseListRowDeleting(Me, New LicenseListRowChangeEvent(CType(e.Row,LicenseListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLicenseListRow(ByVal row As LicenseListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As MyDBDataSet = New MyDBDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "LicenseListDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SendListRow
        Inherits Global.System.Data.DataRow
        
        Private tableSendList As SendListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSendList = CType(Me.Table,SendListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SendID() As System.Guid
            Get
                Return CType(Me(Me.tableSendList.SendIDColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableSendList.SendIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _To() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.ToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'To' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.ToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.CCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'CC' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.CCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Bcc() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.BccColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'Bcc' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.BccColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property From() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.FromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'From' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.FromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReplyTo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.ReplyToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'ReplyTo' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.ReplyToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.SubjectColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'Subject' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.SubjectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Body() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.BodyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'Body' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.BodyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ZipPass() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.ZipPassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'ZipPass' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.ZipPassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File0() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File0' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File4() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File5() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File6() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File6' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File7() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File7' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File8() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File8' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property File9() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.File9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'File9' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.File9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateTo() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateToColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateCC() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateCCColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateCCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateBcc() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateBccColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateBccColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFrom() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFromColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateReplyTo() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateReplyToColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateReplyToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateSubject() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateSubjectColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateSubjectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateBody() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateBodyColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateBodyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile0() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile0Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile1() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile1Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile2() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile2Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile3() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile3Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile4() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile4Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile5() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile5Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile6() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile6Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile7() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile7Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile8() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile8Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateFile9() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateFile9Column),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateFile9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StateSend() As Byte
            Get
                Return CType(Me(Me.tableSendList.StateSendColumn),Byte)
            End Get
            Set
                Me(Me.tableSendList.StateSendColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ImportPath() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.ImportPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'ImportPath' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.ImportPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InsertDT() As Date
            Get
                Return CType(Me(Me.tableSendList.InsertDTColumn),Date)
            End Get
            Set
                Me(Me.tableSendList.InsertDTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdateDT() As Date
            Get
                Return CType(Me(Me.tableSendList.UpdateDTColumn),Date)
            End Get
            Set
                Me(Me.tableSendList.UpdateDTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComputerName() As String
            Get
                Return CType(Me(Me.tableSendList.ComputerNameColumn),String)
            End Get
            Set
                Me(Me.tableSendList.ComputerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableSendList.UserNameColumn),String)
            End Get
            Set
                Me(Me.tableSendList.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SendLog() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.SendLogColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'SendLog' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.SendLogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MessageID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSendList.MessageIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'SendList' にある列 'MessageID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableSendList.MessageIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_ToNull() As Boolean
            Return Me.IsNull(Me.tableSendList.ToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_ToNull()
            Me(Me.tableSendList.ToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCCNull() As Boolean
            Return Me.IsNull(Me.tableSendList.CCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCCNull()
            Me(Me.tableSendList.CCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBccNull() As Boolean
            Return Me.IsNull(Me.tableSendList.BccColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBccNull()
            Me(Me.tableSendList.BccColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFromNull() As Boolean
            Return Me.IsNull(Me.tableSendList.FromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFromNull()
            Me(Me.tableSendList.FromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReplyToNull() As Boolean
            Return Me.IsNull(Me.tableSendList.ReplyToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReplyToNull()
            Me(Me.tableSendList.ReplyToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull(Me.tableSendList.SubjectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNull()
            Me(Me.tableSendList.SubjectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBodyNull() As Boolean
            Return Me.IsNull(Me.tableSendList.BodyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBodyNull()
            Me(Me.tableSendList.BodyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsZipPassNull() As Boolean
            Return Me.IsNull(Me.tableSendList.ZipPassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetZipPassNull()
            Me(Me.tableSendList.ZipPassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile0Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile0Null()
            Me(Me.tableSendList.File0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile1Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile1Null()
            Me(Me.tableSendList.File1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile2Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile2Null()
            Me(Me.tableSendList.File2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile3Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile3Null()
            Me(Me.tableSendList.File3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile4Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile4Null()
            Me(Me.tableSendList.File4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile5Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile5Null()
            Me(Me.tableSendList.File5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile6Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile6Null()
            Me(Me.tableSendList.File6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile7Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile7Null()
            Me(Me.tableSendList.File7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile8Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile8Null()
            Me(Me.tableSendList.File8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFile9Null() As Boolean
            Return Me.IsNull(Me.tableSendList.File9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFile9Null()
            Me(Me.tableSendList.File9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImportPathNull() As Boolean
            Return Me.IsNull(Me.tableSendList.ImportPathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImportPathNull()
            Me(Me.tableSendList.ImportPathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSendLogNull() As Boolean
            Return Me.IsNull(Me.tableSendList.SendLogColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSendLogNull()
            Me(Me.tableSendList.SendLogColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageIDNull() As Boolean
            Return Me.IsNull(Me.tableSendList.MessageIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageIDNull()
            Me(Me.tableSendList.MessageIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class LicenseListRow
        Inherits Global.System.Data.DataRow
        
        Private tableLicenseList As LicenseListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLicenseList = CType(Me.Table,LicenseListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DomainName() As String
            Get
                Return CType(Me(Me.tableLicenseList.DomainNameColumn),String)
            End Get
            Set
                Me(Me.tableLicenseList.DomainNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LicenseCode() As String
            Get
                Return CType(Me(Me.tableLicenseList.LicenseCodeColumn),String)
            End Get
            Set
                Me(Me.tableLicenseList.LicenseCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InsertDT() As Date
            Get
                Return CType(Me(Me.tableLicenseList.InsertDTColumn),Date)
            End Get
            Set
                Me(Me.tableLicenseList.InsertDTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UpdateDT() As Date
            Get
                Return CType(Me(Me.tableLicenseList.UpdateDTColumn),Date)
            End Get
            Set
                Me(Me.tableLicenseList.UpdateDTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ComputerName() As String
            Get
                Return CType(Me(Me.tableLicenseList.ComputerNameColumn),String)
            End Get
            Set
                Me(Me.tableLicenseList.ComputerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Return CType(Me(Me.tableLicenseList.UserNameColumn),String)
            End Get
            Set
                Me(Me.tableLicenseList.UserNameColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SendListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SendListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As SendListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As SendListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LicenseListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LicenseListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LicenseListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LicenseListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
