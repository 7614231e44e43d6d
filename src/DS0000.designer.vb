'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DS0000"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DS0000
    Inherits Global.System.Data.DataSet
    
    Private tableDTFile As DTFileDataTable
    
    Private tableDTDir As DTDirDataTable
    
    Private tableDTSubDir As DTSubDirDataTable
    
    Private tableDTSearch As DTSearchDataTable
    
    Private tableDTFolder As DTFolderDataTable
    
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
            If (Not (ds.Tables("DTFile")) Is Nothing) Then
                MyBase.Tables.Add(New DTFileDataTable(ds.Tables("DTFile")))
            End If
            If (Not (ds.Tables("DTDir")) Is Nothing) Then
                MyBase.Tables.Add(New DTDirDataTable(ds.Tables("DTDir")))
            End If
            If (Not (ds.Tables("DTSubDir")) Is Nothing) Then
                MyBase.Tables.Add(New DTSubDirDataTable(ds.Tables("DTSubDir")))
            End If
            If (Not (ds.Tables("DTSearch")) Is Nothing) Then
                MyBase.Tables.Add(New DTSearchDataTable(ds.Tables("DTSearch")))
            End If
            If (Not (ds.Tables("DTFolder")) Is Nothing) Then
                MyBase.Tables.Add(New DTFolderDataTable(ds.Tables("DTFolder")))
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
    Public ReadOnly Property DTFile() As DTFileDataTable
        Get
            Return Me.tableDTFile
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTDir() As DTDirDataTable
        Get
            Return Me.tableDTDir
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTSubDir() As DTSubDirDataTable
        Get
            Return Me.tableDTSubDir
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTSearch() As DTSearchDataTable
        Get
            Return Me.tableDTSearch
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DTFolder() As DTFolderDataTable
        Get
            Return Me.tableDTFolder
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
        Dim cln As DS0000 = CType(MyBase.Clone,DS0000)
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
            If (Not (ds.Tables("DTFile")) Is Nothing) Then
                MyBase.Tables.Add(New DTFileDataTable(ds.Tables("DTFile")))
            End If
            If (Not (ds.Tables("DTDir")) Is Nothing) Then
                MyBase.Tables.Add(New DTDirDataTable(ds.Tables("DTDir")))
            End If
            If (Not (ds.Tables("DTSubDir")) Is Nothing) Then
                MyBase.Tables.Add(New DTSubDirDataTable(ds.Tables("DTSubDir")))
            End If
            If (Not (ds.Tables("DTSearch")) Is Nothing) Then
                MyBase.Tables.Add(New DTSearchDataTable(ds.Tables("DTSearch")))
            End If
            If (Not (ds.Tables("DTFolder")) Is Nothing) Then
                MyBase.Tables.Add(New DTFolderDataTable(ds.Tables("DTFolder")))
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
        Me.tableDTFile = CType(MyBase.Tables("DTFile"),DTFileDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTFile) Is Nothing) Then
                Me.tableDTFile.InitVars
            End If
        End If
        Me.tableDTDir = CType(MyBase.Tables("DTDir"),DTDirDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTDir) Is Nothing) Then
                Me.tableDTDir.InitVars
            End If
        End If
        Me.tableDTSubDir = CType(MyBase.Tables("DTSubDir"),DTSubDirDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTSubDir) Is Nothing) Then
                Me.tableDTSubDir.InitVars
            End If
        End If
        Me.tableDTSearch = CType(MyBase.Tables("DTSearch"),DTSearchDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTSearch) Is Nothing) Then
                Me.tableDTSearch.InitVars
            End If
        End If
        Me.tableDTFolder = CType(MyBase.Tables("DTFolder"),DTFolderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDTFolder) Is Nothing) Then
                Me.tableDTFolder.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DS0000"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DS0000.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDTFile = New DTFileDataTable
        MyBase.Tables.Add(Me.tableDTFile)
        Me.tableDTDir = New DTDirDataTable
        MyBase.Tables.Add(Me.tableDTDir)
        Me.tableDTSubDir = New DTSubDirDataTable
        MyBase.Tables.Add(Me.tableDTSubDir)
        Me.tableDTSearch = New DTSearchDataTable
        MyBase.Tables.Add(Me.tableDTSearch)
        Me.tableDTFolder = New DTFolderDataTable
        MyBase.Tables.Add(Me.tableDTFolder)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTFile() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTDir() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTSubDir() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTSearch() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDTFolder() As Boolean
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
        Dim ds As DS0000 = New DS0000
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DTFileRowChangeEventHandler(ByVal sender As Object, ByVal e As DTFileRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DTDirRowChangeEventHandler(ByVal sender As Object, ByVal e As DTDirRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DTSubDirRowChangeEventHandler(ByVal sender As Object, ByVal e As DTSubDirRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DTSearchRowChangeEventHandler(ByVal sender As Object, ByVal e As DTSearchRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DTFolderRowChangeEventHandler(ByVal sender As Object, ByVal e As DTFolderRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTFileDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private column_00_フォルダ As Global.System.Data.DataColumn
        
        Private column_01_現在の名前 As Global.System.Data.DataColumn
        
        Private column_02_名前 As Global.System.Data.DataColumn
        
        Private column_03_拡張子 As Global.System.Data.DataColumn
        
        Private column_04_サイズ As Global.System.Data.DataColumn
        
        Private column_05_作成日時 As Global.System.Data.DataColumn
        
        Private column_06_更新日時 As Global.System.Data.DataColumn
        
        Private column_07_アクセス日時 As Global.System.Data.DataColumn
        
        Private column_08_タイトル As Global.System.Data.DataColumn
        
        Private column_09_表題 As Global.System.Data.DataColumn
        
        Private column_10_カテゴリ As Global.System.Data.DataColumn
        
        Private column_11_作成者 As Global.System.Data.DataColumn
        
        Private column_12_キーワード As Global.System.Data.DataColumn
        
        Private column_13_コメント As Global.System.Data.DataColumn
        
        Private column_14_会社名 As Global.System.Data.DataColumn
        
        Private column_15_最終保存者 As Global.System.Data.DataColumn
        
        Private column_16_マネージャ As Global.System.Data.DataColumn
        
        Private column_17_改訂番号 As Global.System.Data.DataColumn
        
        Private column_18_アプリケーション名 As Global.System.Data.DataColumn
        
        Private column_19_バイト数 As Global.System.Data.DataColumn
        
        Private column_20_文字数 As Global.System.Data.DataColumn
        
        Private column_21_スペースを含む文字数 As Global.System.Data.DataColumn
        
        Private column_22_作成日 As Global.System.Data.DataColumn
        
        Private column_23_最終印刷日 As Global.System.Data.DataColumn
        
        Private column_24_最終保存日 As Global.System.Data.DataColumn
        
        Private column_25_非表示スライドの数 As Global.System.Data.DataColumn
        
        Private column_26_行数 As Global.System.Data.DataColumn
        
        Private column_27_マルチメディアクリップ数 As Global.System.Data.DataColumn
        
        Private column_28_メモ数 As Global.System.Data.DataColumn
        
        Private column_29_ページ数 As Global.System.Data.DataColumn
        
        Private column_30_段落数 As Global.System.Data.DataColumn
        
        Private column_31_印刷形式 As Global.System.Data.DataColumn
        
        Private column_32_共有文書 As Global.System.Data.DataColumn
        
        Private column_33_スライド数 As Global.System.Data.DataColumn
        
        Private column_34_テンプレート As Global.System.Data.DataColumn
        
        Private column_35_編集時間 As Global.System.Data.DataColumn
        
        Private column_36_バージョン As Global.System.Data.DataColumn
        
        Private column_37_単語数 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTFile"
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
        Public ReadOnly Property _00_フォルダColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_00_フォルダ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _01_現在の名前Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_01_現在の名前
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _02_名前Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_02_名前
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _03_拡張子Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_03_拡張子
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _04_サイズColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_04_サイズ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _05_作成日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_05_作成日時
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _06_更新日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_06_更新日時
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _07_アクセス日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_07_アクセス日時
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _08_タイトルColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_08_タイトル
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _09_表題Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_09_表題
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _10_カテゴリColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_10_カテゴリ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _11_作成者Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_11_作成者
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _12_キーワードColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_12_キーワード
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _13_コメントColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_13_コメント
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _14_会社名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_14_会社名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _15_最終保存者Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_15_最終保存者
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _16_マネージャColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_16_マネージャ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _17_改訂番号Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_17_改訂番号
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _18_アプリケーション名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_18_アプリケーション名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _19_バイト数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_19_バイト数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _20_文字数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_20_文字数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _21_スペースを含む文字数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_21_スペースを含む文字数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _22_作成日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_22_作成日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _23_最終印刷日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_23_最終印刷日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _24_最終保存日Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_24_最終保存日
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _25_非表示スライドの数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_25_非表示スライドの数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _26_行数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_26_行数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _27_マルチメディアクリップ数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_27_マルチメディアクリップ数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _28_メモ数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_28_メモ数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _29_ページ数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_29_ページ数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _30_段落数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_30_段落数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _31_印刷形式Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_31_印刷形式
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _32_共有文書Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_32_共有文書
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _33_スライド数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_33_スライド数
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _34_テンプレートColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_34_テンプレート
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _35_編集時間Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_35_編集時間
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _36_バージョンColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_36_バージョン
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _37_単語数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_37_単語数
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTFileRow
            Get
                Return CType(Me.Rows(index),DTFileRow)
            End Get
        End Property
        
        Public Event DTFileRowChanging As DTFileRowChangeEventHandler
        
        Public Event DTFileRowChanged As DTFileRowChangeEventHandler
        
        Public Event DTFileRowDeleting As DTFileRowChangeEventHandler
        
        Public Event DTFileRowDeleted As DTFileRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTFileRow(ByVal row As DTFileRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTFileRow(ByVal _00_フォルダ As String, ByVal _01_現在の名前 As String, ByVal _02_名前 As String, ByVal _03_拡張子 As String, ByVal _04_サイズ As String, ByVal _05_作成日時 As Date, ByVal _06_更新日時 As Date, ByVal _07_アクセス日時 As Date, ByVal _08_タイトル As String, ByVal _09_表題 As String, ByVal _10_カテゴリ As String, ByVal _11_作成者 As String, ByVal _12_キーワード As String, ByVal _13_コメント As String, ByVal _14_会社名 As String, ByVal _15_最終保存者 As String, ByVal _16_マネージャ As String, ByVal _17_改訂番号 As String, ByVal _18_アプリケーション名 As String, ByVal _19_バイト数 As String, ByVal _20_文字数 As String, ByVal _21_スペースを含む文字数 As String, ByVal _22_作成日 As String, ByVal _23_最終印刷日 As String, ByVal _24_最終保存日 As String, ByVal _25_非表示スライドの数 As String, ByVal _26_行数 As String, ByVal _27_マルチメディアクリップ数 As String, ByVal _28_メモ数 As String, ByVal _29_ページ数 As String, ByVal _30_段落数 As String, ByVal _31_印刷形式 As String, ByVal _32_共有文書 As String, ByVal _33_スライド数 As String, ByVal _34_テンプレート As String, ByVal _35_編集時間 As String, ByVal _36_バージョン As String, ByVal _37_単語数 As String) As DTFileRow
            Dim rowDTFileRow As DTFileRow = CType(Me.NewRow,DTFileRow)
            Dim columnValuesArray() As Object = New Object() {_00_フォルダ, _01_現在の名前, _02_名前, _03_拡張子, _04_サイズ, _05_作成日時, _06_更新日時, _07_アクセス日時, _08_タイトル, _09_表題, _10_カテゴリ, _11_作成者, _12_キーワード, _13_コメント, _14_会社名, _15_最終保存者, _16_マネージャ, _17_改訂番号, _18_アプリケーション名, _19_バイト数, _20_文字数, _21_スペースを含む文字数, _22_作成日, _23_最終印刷日, _24_最終保存日, _25_非表示スライドの数, _26_行数, _27_マルチメディアクリップ数, _28_メモ数, _29_ページ数, _30_段落数, _31_印刷形式, _32_共有文書, _33_スライド数, _34_テンプレート, _35_編集時間, _36_バージョン, _37_単語数}
            rowDTFileRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTFileRow)
            Return rowDTFileRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTFileDataTable = CType(MyBase.Clone,DTFileDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTFileDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column_00_フォルダ = MyBase.Columns("_00_フォルダ")
            Me.column_01_現在の名前 = MyBase.Columns("_01_現在の名前")
            Me.column_02_名前 = MyBase.Columns("_02_名前")
            Me.column_03_拡張子 = MyBase.Columns("_03_拡張子")
            Me.column_04_サイズ = MyBase.Columns("_04_サイズ")
            Me.column_05_作成日時 = MyBase.Columns("_05_作成日時")
            Me.column_06_更新日時 = MyBase.Columns("_06_更新日時")
            Me.column_07_アクセス日時 = MyBase.Columns("_07_アクセス日時")
            Me.column_08_タイトル = MyBase.Columns("_08_タイトル")
            Me.column_09_表題 = MyBase.Columns("_09_表題")
            Me.column_10_カテゴリ = MyBase.Columns("_10_カテゴリ")
            Me.column_11_作成者 = MyBase.Columns("_11_作成者")
            Me.column_12_キーワード = MyBase.Columns("_12_キーワード")
            Me.column_13_コメント = MyBase.Columns("_13_コメント")
            Me.column_14_会社名 = MyBase.Columns("_14_会社名")
            Me.column_15_最終保存者 = MyBase.Columns("_15_最終保存者")
            Me.column_16_マネージャ = MyBase.Columns("_16_マネージャ")
            Me.column_17_改訂番号 = MyBase.Columns("_17_改訂番号")
            Me.column_18_アプリケーション名 = MyBase.Columns("_18_アプリケーション名")
            Me.column_19_バイト数 = MyBase.Columns("_19_バイト数")
            Me.column_20_文字数 = MyBase.Columns("_20_文字数")
            Me.column_21_スペースを含む文字数 = MyBase.Columns("_21_スペースを含む文字数")
            Me.column_22_作成日 = MyBase.Columns("_22_作成日")
            Me.column_23_最終印刷日 = MyBase.Columns("_23_最終印刷日")
            Me.column_24_最終保存日 = MyBase.Columns("_24_最終保存日")
            Me.column_25_非表示スライドの数 = MyBase.Columns("_25_非表示スライドの数")
            Me.column_26_行数 = MyBase.Columns("_26_行数")
            Me.column_27_マルチメディアクリップ数 = MyBase.Columns("_27_マルチメディアクリップ数")
            Me.column_28_メモ数 = MyBase.Columns("_28_メモ数")
            Me.column_29_ページ数 = MyBase.Columns("_29_ページ数")
            Me.column_30_段落数 = MyBase.Columns("_30_段落数")
            Me.column_31_印刷形式 = MyBase.Columns("_31_印刷形式")
            Me.column_32_共有文書 = MyBase.Columns("_32_共有文書")
            Me.column_33_スライド数 = MyBase.Columns("_33_スライド数")
            Me.column_34_テンプレート = MyBase.Columns("_34_テンプレート")
            Me.column_35_編集時間 = MyBase.Columns("_35_編集時間")
            Me.column_36_バージョン = MyBase.Columns("_36_バージョン")
            Me.column_37_単語数 = MyBase.Columns("_37_単語数")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column_00_フォルダ = New Global.System.Data.DataColumn("_00_フォルダ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_00_フォルダ)
            Me.column_01_現在の名前 = New Global.System.Data.DataColumn("_01_現在の名前", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_01_現在の名前)
            Me.column_02_名前 = New Global.System.Data.DataColumn("_02_名前", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_02_名前)
            Me.column_03_拡張子 = New Global.System.Data.DataColumn("_03_拡張子", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_03_拡張子)
            Me.column_04_サイズ = New Global.System.Data.DataColumn("_04_サイズ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_04_サイズ)
            Me.column_05_作成日時 = New Global.System.Data.DataColumn("_05_作成日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_05_作成日時)
            Me.column_06_更新日時 = New Global.System.Data.DataColumn("_06_更新日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_06_更新日時)
            Me.column_07_アクセス日時 = New Global.System.Data.DataColumn("_07_アクセス日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_07_アクセス日時)
            Me.column_08_タイトル = New Global.System.Data.DataColumn("_08_タイトル", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_08_タイトル)
            Me.column_09_表題 = New Global.System.Data.DataColumn("_09_表題", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_09_表題)
            Me.column_10_カテゴリ = New Global.System.Data.DataColumn("_10_カテゴリ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_10_カテゴリ)
            Me.column_11_作成者 = New Global.System.Data.DataColumn("_11_作成者", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_11_作成者)
            Me.column_12_キーワード = New Global.System.Data.DataColumn("_12_キーワード", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_12_キーワード)
            Me.column_13_コメント = New Global.System.Data.DataColumn("_13_コメント", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_13_コメント)
            Me.column_14_会社名 = New Global.System.Data.DataColumn("_14_会社名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_14_会社名)
            Me.column_15_最終保存者 = New Global.System.Data.DataColumn("_15_最終保存者", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_15_最終保存者)
            Me.column_16_マネージャ = New Global.System.Data.DataColumn("_16_マネージャ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_16_マネージャ)
            Me.column_17_改訂番号 = New Global.System.Data.DataColumn("_17_改訂番号", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_17_改訂番号)
            Me.column_18_アプリケーション名 = New Global.System.Data.DataColumn("_18_アプリケーション名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_18_アプリケーション名)
            Me.column_19_バイト数 = New Global.System.Data.DataColumn("_19_バイト数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_19_バイト数)
            Me.column_20_文字数 = New Global.System.Data.DataColumn("_20_文字数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_20_文字数)
            Me.column_21_スペースを含む文字数 = New Global.System.Data.DataColumn("_21_スペースを含む文字数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_21_スペースを含む文字数)
            Me.column_22_作成日 = New Global.System.Data.DataColumn("_22_作成日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_22_作成日)
            Me.column_23_最終印刷日 = New Global.System.Data.DataColumn("_23_最終印刷日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_23_最終印刷日)
            Me.column_24_最終保存日 = New Global.System.Data.DataColumn("_24_最終保存日", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_24_最終保存日)
            Me.column_25_非表示スライドの数 = New Global.System.Data.DataColumn("_25_非表示スライドの数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_25_非表示スライドの数)
            Me.column_26_行数 = New Global.System.Data.DataColumn("_26_行数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_26_行数)
            Me.column_27_マルチメディアクリップ数 = New Global.System.Data.DataColumn("_27_マルチメディアクリップ数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_27_マルチメディアクリップ数)
            Me.column_28_メモ数 = New Global.System.Data.DataColumn("_28_メモ数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_28_メモ数)
            Me.column_29_ページ数 = New Global.System.Data.DataColumn("_29_ページ数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_29_ページ数)
            Me.column_30_段落数 = New Global.System.Data.DataColumn("_30_段落数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_30_段落数)
            Me.column_31_印刷形式 = New Global.System.Data.DataColumn("_31_印刷形式", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_31_印刷形式)
            Me.column_32_共有文書 = New Global.System.Data.DataColumn("_32_共有文書", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_32_共有文書)
            Me.column_33_スライド数 = New Global.System.Data.DataColumn("_33_スライド数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_33_スライド数)
            Me.column_34_テンプレート = New Global.System.Data.DataColumn("_34_テンプレート", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_34_テンプレート)
            Me.column_35_編集時間 = New Global.System.Data.DataColumn("_35_編集時間", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_35_編集時間)
            Me.column_36_バージョン = New Global.System.Data.DataColumn("_36_バージョン", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_36_バージョン)
            Me.column_37_単語数 = New Global.System.Data.DataColumn("_37_単語数", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_37_単語数)
            Me.column_00_フォルダ.AllowDBNull = false
            Me.column_00_フォルダ.Caption = "フォルダ"
            Me.column_01_現在の名前.AllowDBNull = false
            Me.column_01_現在の名前.Caption = "現在の名前"
            Me.column_02_名前.AllowDBNull = false
            Me.column_02_名前.Caption = "名前"
            Me.column_03_拡張子.Caption = "拡張子"
            Me.column_04_サイズ.Caption = "サイズ"
            Me.column_05_作成日時.Caption = "作成日時"
            Me.column_06_更新日時.Caption = "更新日時"
            Me.column_07_アクセス日時.Caption = "アクセス日時"
            Me.column_08_タイトル.Caption = "タイトル"
            Me.column_09_表題.Caption = "表題"
            Me.column_10_カテゴリ.Caption = "カテゴリ"
            Me.column_11_作成者.Caption = "作成者"
            Me.column_12_キーワード.Caption = "キーワード"
            Me.column_13_コメント.Caption = "コメント"
            Me.column_14_会社名.Caption = "会社名"
            Me.column_15_最終保存者.Caption = "最終保存者"
            Me.column_16_マネージャ.Caption = "マネージャ"
            Me.column_17_改訂番号.Caption = "改訂番号"
            Me.column_18_アプリケーション名.Caption = "アプリケーション名"
            Me.column_19_バイト数.Caption = "バイト数"
            Me.column_20_文字数.Caption = "文字数"
            Me.column_21_スペースを含む文字数.Caption = "スペースを含む文字数"
            Me.column_22_作成日.Caption = "作成日"
            Me.column_23_最終印刷日.Caption = "最終印刷日"
            Me.column_24_最終保存日.Caption = "最終保存日"
            Me.column_25_非表示スライドの数.Caption = "非表示スライドの数"
            Me.column_26_行数.Caption = "行数"
            Me.column_27_マルチメディアクリップ数.Caption = "マルチメディアクリップ数"
            Me.column_28_メモ数.Caption = "メモ数"
            Me.column_29_ページ数.Caption = "ページ数"
            Me.column_30_段落数.Caption = "段落数"
            Me.column_31_印刷形式.Caption = "印刷形式"
            Me.column_32_共有文書.Caption = "共有文書"
            Me.column_33_スライド数.Caption = "スライド数"
            Me.column_34_テンプレート.Caption = "テンプレート"
            Me.column_35_編集時間.Caption = "編集時間"
            Me.column_36_バージョン.Caption = "バージョン"
            Me.column_37_単語数.Caption = "単語数"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTFileRow() As DTFileRow
            Return CType(Me.NewRow,DTFileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTFileRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTFileRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTFileRowChangedEvent) Is Nothing) Then
                RaiseEvent DTFileRowChanged(Me, New DTFileRowChangeEvent(CType(e.Row,DTFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTFileRowChangingEvent) Is Nothing) Then
                RaiseEvent DTFileRowChanging(Me, New DTFileRowChangeEvent(CType(e.Row,DTFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTFileRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTFileRowDeleted(Me, New DTFileRowChangeEvent(CType(e.Row,DTFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTFileRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTFileRowDeleting(Me, New DTFileRowChangeEvent(CType(e.Row,DTFileRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTFileRow(ByVal row As DTFileRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS0000 = New DS0000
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
            attribute2.FixedValue = "DTFileDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTDirDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private column_01_有効 As Global.System.Data.DataColumn
        
        Private column_02_フルパス As Global.System.Data.DataColumn
        
        Private column_03_合計サイズ As Global.System.Data.DataColumn
        
        Private column_04_ファイル数 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTDir"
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
        Public ReadOnly Property _01_有効Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_01_有効
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _02_フルパスColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_02_フルパス
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _03_合計サイズColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_03_合計サイズ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _04_ファイル数Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_04_ファイル数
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTDirRow
            Get
                Return CType(Me.Rows(index),DTDirRow)
            End Get
        End Property
        
        Public Event DTDirRowChanging As DTDirRowChangeEventHandler
        
        Public Event DTDirRowChanged As DTDirRowChangeEventHandler
        
        Public Event DTDirRowDeleting As DTDirRowChangeEventHandler
        
        Public Event DTDirRowDeleted As DTDirRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTDirRow(ByVal row As DTDirRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTDirRow(ByVal _01_有効 As Boolean, ByVal _02_フルパス As String, ByVal _03_合計サイズ As Double, ByVal _04_ファイル数 As Integer) As DTDirRow
            Dim rowDTDirRow As DTDirRow = CType(Me.NewRow,DTDirRow)
            Dim columnValuesArray() As Object = New Object() {_01_有効, _02_フルパス, _03_合計サイズ, _04_ファイル数}
            rowDTDirRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTDirRow)
            Return rowDTDirRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTDirDataTable = CType(MyBase.Clone,DTDirDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTDirDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column_01_有効 = MyBase.Columns("_01_有効")
            Me.column_02_フルパス = MyBase.Columns("_02_フルパス")
            Me.column_03_合計サイズ = MyBase.Columns("_03_合計サイズ")
            Me.column_04_ファイル数 = MyBase.Columns("_04_ファイル数")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column_01_有効 = New Global.System.Data.DataColumn("_01_有効", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_01_有効)
            Me.column_02_フルパス = New Global.System.Data.DataColumn("_02_フルパス", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_02_フルパス)
            Me.column_03_合計サイズ = New Global.System.Data.DataColumn("_03_合計サイズ", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_03_合計サイズ)
            Me.column_04_ファイル数 = New Global.System.Data.DataColumn("_04_ファイル数", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_04_ファイル数)
            Me.column_01_有効.AllowDBNull = false
            Me.column_01_有効.Caption = "01_有効"
            Me.column_02_フルパス.Caption = "02_フルパス"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTDirRow() As DTDirRow
            Return CType(Me.NewRow,DTDirRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTDirRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTDirRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTDirRowChangedEvent) Is Nothing) Then
                RaiseEvent DTDirRowChanged(Me, New DTDirRowChangeEvent(CType(e.Row,DTDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTDirRowChangingEvent) Is Nothing) Then
                RaiseEvent DTDirRowChanging(Me, New DTDirRowChangeEvent(CType(e.Row,DTDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTDirRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTDirRowDeleted(Me, New DTDirRowChangeEvent(CType(e.Row,DTDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTDirRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTDirRowDeleting(Me, New DTDirRowChangeEvent(CType(e.Row,DTDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTDirRow(ByVal row As DTDirRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS0000 = New DS0000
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
            attribute2.FixedValue = "DTDirDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTSubDirDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private column_01_有効 As Global.System.Data.DataColumn
        
        Private column_02_フルパス As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTSubDir"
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
        Public ReadOnly Property _01_有効Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_01_有効
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _02_フルパスColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_02_フルパス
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTSubDirRow
            Get
                Return CType(Me.Rows(index),DTSubDirRow)
            End Get
        End Property
        
        Public Event DTSubDirRowChanging As DTSubDirRowChangeEventHandler
        
        Public Event DTSubDirRowChanged As DTSubDirRowChangeEventHandler
        
        Public Event DTSubDirRowDeleting As DTSubDirRowChangeEventHandler
        
        Public Event DTSubDirRowDeleted As DTSubDirRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTSubDirRow(ByVal row As DTSubDirRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTSubDirRow(ByVal _01_有効 As Boolean, ByVal _02_フルパス As String) As DTSubDirRow
            Dim rowDTSubDirRow As DTSubDirRow = CType(Me.NewRow,DTSubDirRow)
            Dim columnValuesArray() As Object = New Object() {_01_有効, _02_フルパス}
            rowDTSubDirRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTSubDirRow)
            Return rowDTSubDirRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTSubDirDataTable = CType(MyBase.Clone,DTSubDirDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTSubDirDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column_01_有効 = MyBase.Columns("_01_有効")
            Me.column_02_フルパス = MyBase.Columns("_02_フルパス")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column_01_有効 = New Global.System.Data.DataColumn("_01_有効", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_01_有効)
            Me.column_02_フルパス = New Global.System.Data.DataColumn("_02_フルパス", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_02_フルパス)
            Me.column_01_有効.AllowDBNull = false
            Me.column_01_有効.Caption = "01_有効"
            Me.column_02_フルパス.Caption = "02_フルパス"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTSubDirRow() As DTSubDirRow
            Return CType(Me.NewRow,DTSubDirRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTSubDirRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTSubDirRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTSubDirRowChangedEvent) Is Nothing) Then
                RaiseEvent DTSubDirRowChanged(Me, New DTSubDirRowChangeEvent(CType(e.Row,DTSubDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTSubDirRowChangingEvent) Is Nothing) Then
                RaiseEvent DTSubDirRowChanging(Me, New DTSubDirRowChangeEvent(CType(e.Row,DTSubDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTSubDirRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTSubDirRowDeleted(Me, New DTSubDirRowChangeEvent(CType(e.Row,DTSubDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTSubDirRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTSubDirRowDeleting(Me, New DTSubDirRowChangeEvent(CType(e.Row,DTSubDirRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTSubDirRow(ByVal row As DTSubDirRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS0000 = New DS0000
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
            attribute2.FixedValue = "DTSubDirDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTSearchDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private column_00_フルパス As Global.System.Data.DataColumn
        
        Private column_01_名称 As Global.System.Data.DataColumn
        
        Private column_02_条件1 As Global.System.Data.DataColumn
        
        Private column_03_内容1 As Global.System.Data.DataColumn
        
        Private column_04_ANDOR1 As Global.System.Data.DataColumn
        
        Private column_05_条件2 As Global.System.Data.DataColumn
        
        Private column_06_内容2 As Global.System.Data.DataColumn
        
        Private column_07_ANDOR2 As Global.System.Data.DataColumn
        
        Private column_08_条件3 As Global.System.Data.DataColumn
        
        Private column_09_内容3 As Global.System.Data.DataColumn
        
        Private column_10_ANDOR3 As Global.System.Data.DataColumn
        
        Private column_11_ANDOR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTSearch"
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
        Public ReadOnly Property _00_フルパスColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_00_フルパス
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _01_名称Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_01_名称
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _02_条件1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_02_条件1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _03_内容1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_03_内容1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _04_ANDOR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_04_ANDOR1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _05_条件2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_05_条件2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _06_内容2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_06_内容2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _07_ANDOR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_07_ANDOR2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _08_条件3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_08_条件3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _09_内容3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_09_内容3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _10_ANDOR3Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_10_ANDOR3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _11_ANDORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_11_ANDOR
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTSearchRow
            Get
                Return CType(Me.Rows(index),DTSearchRow)
            End Get
        End Property
        
        Public Event DTSearchRowChanging As DTSearchRowChangeEventHandler
        
        Public Event DTSearchRowChanged As DTSearchRowChangeEventHandler
        
        Public Event DTSearchRowDeleting As DTSearchRowChangeEventHandler
        
        Public Event DTSearchRowDeleted As DTSearchRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTSearchRow(ByVal row As DTSearchRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTSearchRow(ByVal _00_フルパス As String, ByVal _01_名称 As String, ByVal _02_条件1 As String, ByVal _03_内容1 As String, ByVal _04_ANDOR1 As String, ByVal _05_条件2 As String, ByVal _06_内容2 As String, ByVal _07_ANDOR2 As String, ByVal _08_条件3 As String, ByVal _09_内容3 As String, ByVal _10_ANDOR3 As String, ByVal _11_ANDOR As String) As DTSearchRow
            Dim rowDTSearchRow As DTSearchRow = CType(Me.NewRow,DTSearchRow)
            Dim columnValuesArray() As Object = New Object() {_00_フルパス, _01_名称, _02_条件1, _03_内容1, _04_ANDOR1, _05_条件2, _06_内容2, _07_ANDOR2, _08_条件3, _09_内容3, _10_ANDOR3, _11_ANDOR}
            rowDTSearchRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTSearchRow)
            Return rowDTSearchRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTSearchDataTable = CType(MyBase.Clone,DTSearchDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTSearchDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column_00_フルパス = MyBase.Columns("_00_フルパス")
            Me.column_01_名称 = MyBase.Columns("_01_名称")
            Me.column_02_条件1 = MyBase.Columns("_02_条件1")
            Me.column_03_内容1 = MyBase.Columns("_03_内容1")
            Me.column_04_ANDOR1 = MyBase.Columns("_04_ANDOR1")
            Me.column_05_条件2 = MyBase.Columns("_05_条件2")
            Me.column_06_内容2 = MyBase.Columns("_06_内容2")
            Me.column_07_ANDOR2 = MyBase.Columns("_07_ANDOR2")
            Me.column_08_条件3 = MyBase.Columns("_08_条件3")
            Me.column_09_内容3 = MyBase.Columns("_09_内容3")
            Me.column_10_ANDOR3 = MyBase.Columns("_10_ANDOR3")
            Me.column_11_ANDOR = MyBase.Columns("_11_ANDOR")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column_00_フルパス = New Global.System.Data.DataColumn("_00_フルパス", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_00_フルパス)
            Me.column_01_名称 = New Global.System.Data.DataColumn("_01_名称", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_01_名称)
            Me.column_02_条件1 = New Global.System.Data.DataColumn("_02_条件1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_02_条件1)
            Me.column_03_内容1 = New Global.System.Data.DataColumn("_03_内容1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_03_内容1)
            Me.column_04_ANDOR1 = New Global.System.Data.DataColumn("_04_ANDOR1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_04_ANDOR1)
            Me.column_05_条件2 = New Global.System.Data.DataColumn("_05_条件2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_05_条件2)
            Me.column_06_内容2 = New Global.System.Data.DataColumn("_06_内容2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_06_内容2)
            Me.column_07_ANDOR2 = New Global.System.Data.DataColumn("_07_ANDOR2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_07_ANDOR2)
            Me.column_08_条件3 = New Global.System.Data.DataColumn("_08_条件3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_08_条件3)
            Me.column_09_内容3 = New Global.System.Data.DataColumn("_09_内容3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_09_内容3)
            Me.column_10_ANDOR3 = New Global.System.Data.DataColumn("_10_ANDOR3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_10_ANDOR3)
            Me.column_11_ANDOR = New Global.System.Data.DataColumn("_11_ANDOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_11_ANDOR)
            Me.column_00_フルパス.AllowDBNull = false
            Me.column_00_フルパス.Caption = "01_有効"
            Me.column_01_名称.Caption = "02_フルパス"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTSearchRow() As DTSearchRow
            Return CType(Me.NewRow,DTSearchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTSearchRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTSearchRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTSearchRowChangedEvent) Is Nothing) Then
                RaiseEvent DTSearchRowChanged(Me, New DTSearchRowChangeEvent(CType(e.Row,DTSearchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTSearchRowChangingEvent) Is Nothing) Then
                RaiseEvent DTSearchRowChanging(Me, New DTSearchRowChangeEvent(CType(e.Row,DTSearchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTSearchRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTSearchRowDeleted(Me, New DTSearchRowChangeEvent(CType(e.Row,DTSearchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTSearchRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTSearchRowDeleting(Me, New DTSearchRowChangeEvent(CType(e.Row,DTSearchRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTSearchRow(ByVal row As DTSearchRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS0000 = New DS0000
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
            attribute2.FixedValue = "DTSearchDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTFolderDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private column_00_親フォルダ As Global.System.Data.DataColumn
        
        Private column_01_現在の名前 As Global.System.Data.DataColumn
        
        Private column_02_名前 As Global.System.Data.DataColumn
        
        Private column_03_サイズ As Global.System.Data.DataColumn
        
        Private column_04_作成日時 As Global.System.Data.DataColumn
        
        Private column_05_更新日時 As Global.System.Data.DataColumn
        
        Private column_06_アクセス日時 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DTFolder"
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
        Public ReadOnly Property _00_親フォルダColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_00_親フォルダ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _01_現在の名前Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_01_現在の名前
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _02_名前Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_02_名前
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _03_サイズColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_03_サイズ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _04_作成日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_04_作成日時
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _05_更新日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_05_更新日時
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property _06_アクセス日時Column() As Global.System.Data.DataColumn
            Get
                Return Me.column_06_アクセス日時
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DTFolderRow
            Get
                Return CType(Me.Rows(index),DTFolderRow)
            End Get
        End Property
        
        Public Event DTFolderRowChanging As DTFolderRowChangeEventHandler
        
        Public Event DTFolderRowChanged As DTFolderRowChangeEventHandler
        
        Public Event DTFolderRowDeleting As DTFolderRowChangeEventHandler
        
        Public Event DTFolderRowDeleted As DTFolderRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDTFolderRow(ByVal row As DTFolderRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDTFolderRow(ByVal _00_親フォルダ As String, ByVal _01_現在の名前 As String, ByVal _02_名前 As String, ByVal _03_サイズ As String, ByVal _04_作成日時 As Date, ByVal _05_更新日時 As Date, ByVal _06_アクセス日時 As Date) As DTFolderRow
            Dim rowDTFolderRow As DTFolderRow = CType(Me.NewRow,DTFolderRow)
            Dim columnValuesArray() As Object = New Object() {_00_親フォルダ, _01_現在の名前, _02_名前, _03_サイズ, _04_作成日時, _05_更新日時, _06_アクセス日時}
            rowDTFolderRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDTFolderRow)
            Return rowDTFolderRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DTFolderDataTable = CType(MyBase.Clone,DTFolderDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DTFolderDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.column_00_親フォルダ = MyBase.Columns("_00_親フォルダ")
            Me.column_01_現在の名前 = MyBase.Columns("_01_現在の名前")
            Me.column_02_名前 = MyBase.Columns("_02_名前")
            Me.column_03_サイズ = MyBase.Columns("_03_サイズ")
            Me.column_04_作成日時 = MyBase.Columns("_04_作成日時")
            Me.column_05_更新日時 = MyBase.Columns("_05_更新日時")
            Me.column_06_アクセス日時 = MyBase.Columns("_06_アクセス日時")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.column_00_親フォルダ = New Global.System.Data.DataColumn("_00_親フォルダ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_00_親フォルダ)
            Me.column_01_現在の名前 = New Global.System.Data.DataColumn("_01_現在の名前", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_01_現在の名前)
            Me.column_02_名前 = New Global.System.Data.DataColumn("_02_名前", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_02_名前)
            Me.column_03_サイズ = New Global.System.Data.DataColumn("_03_サイズ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_03_サイズ)
            Me.column_04_作成日時 = New Global.System.Data.DataColumn("_04_作成日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_04_作成日時)
            Me.column_05_更新日時 = New Global.System.Data.DataColumn("_05_更新日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_05_更新日時)
            Me.column_06_アクセス日時 = New Global.System.Data.DataColumn("_06_アクセス日時", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_06_アクセス日時)
            Me.column_00_親フォルダ.AllowDBNull = false
            Me.column_00_親フォルダ.Caption = "フォルダ"
            Me.column_01_現在の名前.AllowDBNull = false
            Me.column_01_現在の名前.Caption = "現在の名前"
            Me.column_02_名前.AllowDBNull = false
            Me.column_02_名前.Caption = "名前"
            Me.column_03_サイズ.Caption = "サイズ"
            Me.column_04_作成日時.Caption = "作成日時"
            Me.column_05_更新日時.Caption = "更新日時"
            Me.column_06_アクセス日時.Caption = "アクセス日時"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDTFolderRow() As DTFolderRow
            Return CType(Me.NewRow,DTFolderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DTFolderRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DTFolderRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DTFolderRowChangedEvent) Is Nothing) Then
                RaiseEvent DTFolderRowChanged(Me, New DTFolderRowChangeEvent(CType(e.Row,DTFolderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DTFolderRowChangingEvent) Is Nothing) Then
                RaiseEvent DTFolderRowChanging(Me, New DTFolderRowChangeEvent(CType(e.Row,DTFolderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DTFolderRowDeletedEvent) Is Nothing) Then
                RaiseEvent DTFolderRowDeleted(Me, New DTFolderRowChangeEvent(CType(e.Row,DTFolderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DTFolderRowDeletingEvent) Is Nothing) Then
                RaiseEvent DTFolderRowDeleting(Me, New DTFolderRowChangeEvent(CType(e.Row,DTFolderRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDTFolderRow(ByVal row As DTFolderRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DS0000 = New DS0000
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
            attribute2.FixedValue = "DTFolderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTFileRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTFile As DTFileDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTFile = CType(Me.Table,DTFileDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _00_フォルダ() As String
            Get
                Return CType(Me(Me.tableDTFile._00_フォルダColumn),String)
            End Get
            Set
                Me(Me.tableDTFile._00_フォルダColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _01_現在の名前() As String
            Get
                Return CType(Me(Me.tableDTFile._01_現在の名前Column),String)
            End Get
            Set
                Me(Me.tableDTFile._01_現在の名前Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _02_名前() As String
            Get
                Return CType(Me(Me.tableDTFile._02_名前Column),String)
            End Get
            Set
                Me(Me.tableDTFile._02_名前Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _03_拡張子() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._03_拡張子Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_03_拡張子' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._03_拡張子Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _04_サイズ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._04_サイズColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_04_サイズ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._04_サイズColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _05_作成日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._05_作成日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_05_作成日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._05_作成日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _06_更新日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._06_更新日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_06_更新日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._06_更新日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _07_アクセス日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._07_アクセス日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_07_アクセス日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._07_アクセス日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _08_タイトル() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._08_タイトルColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_08_タイトル' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._08_タイトルColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _09_表題() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._09_表題Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_09_表題' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._09_表題Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _10_カテゴリ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._10_カテゴリColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_10_カテゴリ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._10_カテゴリColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _11_作成者() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._11_作成者Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_11_作成者' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._11_作成者Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _12_キーワード() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._12_キーワードColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_12_キーワード' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._12_キーワードColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _13_コメント() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._13_コメントColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_13_コメント' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._13_コメントColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _14_会社名() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._14_会社名Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_14_会社名' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._14_会社名Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _15_最終保存者() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._15_最終保存者Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_15_最終保存者' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._15_最終保存者Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _16_マネージャ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._16_マネージャColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_16_マネージャ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._16_マネージャColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _17_改訂番号() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._17_改訂番号Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_17_改訂番号' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._17_改訂番号Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _18_アプリケーション名() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._18_アプリケーション名Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_18_アプリケーション名' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._18_アプリケーション名Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _19_バイト数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._19_バイト数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_19_バイト数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._19_バイト数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _20_文字数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._20_文字数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_20_文字数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._20_文字数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _21_スペースを含む文字数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._21_スペースを含む文字数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_21_スペースを含む文字数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._21_スペースを含む文字数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _22_作成日() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._22_作成日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_22_作成日' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._22_作成日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _23_最終印刷日() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._23_最終印刷日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_23_最終印刷日' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._23_最終印刷日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _24_最終保存日() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._24_最終保存日Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_24_最終保存日' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._24_最終保存日Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _25_非表示スライドの数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._25_非表示スライドの数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_25_非表示スライドの数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._25_非表示スライドの数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _26_行数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._26_行数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_26_行数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._26_行数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _27_マルチメディアクリップ数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._27_マルチメディアクリップ数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_27_マルチメディアクリップ数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._27_マルチメディアクリップ数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _28_メモ数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._28_メモ数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_28_メモ数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._28_メモ数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _29_ページ数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._29_ページ数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_29_ページ数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._29_ページ数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _30_段落数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._30_段落数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_30_段落数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._30_段落数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _31_印刷形式() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._31_印刷形式Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_31_印刷形式' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._31_印刷形式Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _32_共有文書() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._32_共有文書Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_32_共有文書' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._32_共有文書Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _33_スライド数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._33_スライド数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_33_スライド数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._33_スライド数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _34_テンプレート() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._34_テンプレートColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_34_テンプレート' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._34_テンプレートColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _35_編集時間() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._35_編集時間Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_35_編集時間' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._35_編集時間Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _36_バージョン() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._36_バージョンColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_36_バージョン' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._36_バージョンColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _37_単語数() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFile._37_単語数Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFile' にある列 '_37_単語数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFile._37_単語数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_03_拡張子Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._03_拡張子Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_03_拡張子Null()
            Me(Me.tableDTFile._03_拡張子Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_04_サイズNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._04_サイズColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_04_サイズNull()
            Me(Me.tableDTFile._04_サイズColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_05_作成日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._05_作成日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_05_作成日時Null()
            Me(Me.tableDTFile._05_作成日時Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_06_更新日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._06_更新日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_06_更新日時Null()
            Me(Me.tableDTFile._06_更新日時Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_07_アクセス日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._07_アクセス日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_07_アクセス日時Null()
            Me(Me.tableDTFile._07_アクセス日時Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_08_タイトルNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._08_タイトルColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_08_タイトルNull()
            Me(Me.tableDTFile._08_タイトルColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_09_表題Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._09_表題Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_09_表題Null()
            Me(Me.tableDTFile._09_表題Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10_カテゴリNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._10_カテゴリColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10_カテゴリNull()
            Me(Me.tableDTFile._10_カテゴリColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11_作成者Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._11_作成者Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11_作成者Null()
            Me(Me.tableDTFile._11_作成者Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12_キーワードNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._12_キーワードColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12_キーワードNull()
            Me(Me.tableDTFile._12_キーワードColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_13_コメントNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._13_コメントColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_13_コメントNull()
            Me(Me.tableDTFile._13_コメントColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_14_会社名Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._14_会社名Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_14_会社名Null()
            Me(Me.tableDTFile._14_会社名Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_15_最終保存者Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._15_最終保存者Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_15_最終保存者Null()
            Me(Me.tableDTFile._15_最終保存者Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_16_マネージャNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._16_マネージャColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_16_マネージャNull()
            Me(Me.tableDTFile._16_マネージャColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_17_改訂番号Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._17_改訂番号Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_17_改訂番号Null()
            Me(Me.tableDTFile._17_改訂番号Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_18_アプリケーション名Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._18_アプリケーション名Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_18_アプリケーション名Null()
            Me(Me.tableDTFile._18_アプリケーション名Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_19_バイト数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._19_バイト数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_19_バイト数Null()
            Me(Me.tableDTFile._19_バイト数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_20_文字数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._20_文字数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_20_文字数Null()
            Me(Me.tableDTFile._20_文字数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_21_スペースを含む文字数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._21_スペースを含む文字数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_21_スペースを含む文字数Null()
            Me(Me.tableDTFile._21_スペースを含む文字数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_22_作成日Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._22_作成日Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_22_作成日Null()
            Me(Me.tableDTFile._22_作成日Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_23_最終印刷日Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._23_最終印刷日Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_23_最終印刷日Null()
            Me(Me.tableDTFile._23_最終印刷日Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_24_最終保存日Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._24_最終保存日Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_24_最終保存日Null()
            Me(Me.tableDTFile._24_最終保存日Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_25_非表示スライドの数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._25_非表示スライドの数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_25_非表示スライドの数Null()
            Me(Me.tableDTFile._25_非表示スライドの数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_26_行数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._26_行数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_26_行数Null()
            Me(Me.tableDTFile._26_行数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_27_マルチメディアクリップ数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._27_マルチメディアクリップ数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_27_マルチメディアクリップ数Null()
            Me(Me.tableDTFile._27_マルチメディアクリップ数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_28_メモ数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._28_メモ数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_28_メモ数Null()
            Me(Me.tableDTFile._28_メモ数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_29_ページ数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._29_ページ数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_29_ページ数Null()
            Me(Me.tableDTFile._29_ページ数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_30_段落数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._30_段落数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_30_段落数Null()
            Me(Me.tableDTFile._30_段落数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_31_印刷形式Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._31_印刷形式Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_31_印刷形式Null()
            Me(Me.tableDTFile._31_印刷形式Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_32_共有文書Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._32_共有文書Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_32_共有文書Null()
            Me(Me.tableDTFile._32_共有文書Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_33_スライド数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._33_スライド数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_33_スライド数Null()
            Me(Me.tableDTFile._33_スライド数Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_34_テンプレートNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._34_テンプレートColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_34_テンプレートNull()
            Me(Me.tableDTFile._34_テンプレートColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_35_編集時間Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._35_編集時間Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_35_編集時間Null()
            Me(Me.tableDTFile._35_編集時間Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_36_バージョンNull() As Boolean
            Return Me.IsNull(Me.tableDTFile._36_バージョンColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_36_バージョンNull()
            Me(Me.tableDTFile._36_バージョンColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_37_単語数Null() As Boolean
            Return Me.IsNull(Me.tableDTFile._37_単語数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_37_単語数Null()
            Me(Me.tableDTFile._37_単語数Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTDirRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTDir As DTDirDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTDir = CType(Me.Table,DTDirDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _01_有効() As Boolean
            Get
                Return CType(Me(Me.tableDTDir._01_有効Column),Boolean)
            End Get
            Set
                Me(Me.tableDTDir._01_有効Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _02_フルパス() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTDir._02_フルパスColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTDir' にある列 '_02_フルパス' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTDir._02_フルパスColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _03_合計サイズ() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDTDir._03_合計サイズColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTDir' にある列 '_03_合計サイズ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTDir._03_合計サイズColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _04_ファイル数() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDTDir._04_ファイル数Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTDir' にある列 '_04_ファイル数' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTDir._04_ファイル数Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_02_フルパスNull() As Boolean
            Return Me.IsNull(Me.tableDTDir._02_フルパスColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_02_フルパスNull()
            Me(Me.tableDTDir._02_フルパスColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_03_合計サイズNull() As Boolean
            Return Me.IsNull(Me.tableDTDir._03_合計サイズColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_03_合計サイズNull()
            Me(Me.tableDTDir._03_合計サイズColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_04_ファイル数Null() As Boolean
            Return Me.IsNull(Me.tableDTDir._04_ファイル数Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_04_ファイル数Null()
            Me(Me.tableDTDir._04_ファイル数Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTSubDirRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTSubDir As DTSubDirDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTSubDir = CType(Me.Table,DTSubDirDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _01_有効() As Boolean
            Get
                Return CType(Me(Me.tableDTSubDir._01_有効Column),Boolean)
            End Get
            Set
                Me(Me.tableDTSubDir._01_有効Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _02_フルパス() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSubDir._02_フルパスColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSubDir' にある列 '_02_フルパス' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSubDir._02_フルパスColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_02_フルパスNull() As Boolean
            Return Me.IsNull(Me.tableDTSubDir._02_フルパスColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_02_フルパスNull()
            Me(Me.tableDTSubDir._02_フルパスColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTSearchRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTSearch As DTSearchDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTSearch = CType(Me.Table,DTSearchDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _00_フルパス() As String
            Get
                Return CType(Me(Me.tableDTSearch._00_フルパスColumn),String)
            End Get
            Set
                Me(Me.tableDTSearch._00_フルパスColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _01_名称() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._01_名称Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_01_名称' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._01_名称Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _02_条件1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._02_条件1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_02_条件1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._02_条件1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _03_内容1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._03_内容1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_03_内容1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._03_内容1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _04_ANDOR1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._04_ANDOR1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_04_ANDOR1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._04_ANDOR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _05_条件2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._05_条件2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_05_条件2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._05_条件2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _06_内容2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._06_内容2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_06_内容2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._06_内容2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _07_ANDOR2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._07_ANDOR2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_07_ANDOR2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._07_ANDOR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _08_条件3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._08_条件3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_08_条件3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._08_条件3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _09_内容3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._09_内容3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_09_内容3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._09_内容3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _10_ANDOR3() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._10_ANDOR3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_10_ANDOR3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._10_ANDOR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _11_ANDOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTSearch._11_ANDORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTSearch' にある列 '_11_ANDOR' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTSearch._11_ANDORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_01_名称Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._01_名称Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_01_名称Null()
            Me(Me.tableDTSearch._01_名称Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_02_条件1Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._02_条件1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_02_条件1Null()
            Me(Me.tableDTSearch._02_条件1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_03_内容1Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._03_内容1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_03_内容1Null()
            Me(Me.tableDTSearch._03_内容1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_04_ANDOR1Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._04_ANDOR1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_04_ANDOR1Null()
            Me(Me.tableDTSearch._04_ANDOR1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_05_条件2Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._05_条件2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_05_条件2Null()
            Me(Me.tableDTSearch._05_条件2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_06_内容2Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._06_内容2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_06_内容2Null()
            Me(Me.tableDTSearch._06_内容2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_07_ANDOR2Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._07_ANDOR2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_07_ANDOR2Null()
            Me(Me.tableDTSearch._07_ANDOR2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_08_条件3Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._08_条件3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_08_条件3Null()
            Me(Me.tableDTSearch._08_条件3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_09_内容3Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._09_内容3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_09_内容3Null()
            Me(Me.tableDTSearch._09_内容3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_10_ANDOR3Null() As Boolean
            Return Me.IsNull(Me.tableDTSearch._10_ANDOR3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_10_ANDOR3Null()
            Me(Me.tableDTSearch._10_ANDOR3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_11_ANDORNull() As Boolean
            Return Me.IsNull(Me.tableDTSearch._11_ANDORColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_11_ANDORNull()
            Me(Me.tableDTSearch._11_ANDORColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DTFolderRow
        Inherits Global.System.Data.DataRow
        
        Private tableDTFolder As DTFolderDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDTFolder = CType(Me.Table,DTFolderDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _00_親フォルダ() As String
            Get
                Return CType(Me(Me.tableDTFolder._00_親フォルダColumn),String)
            End Get
            Set
                Me(Me.tableDTFolder._00_親フォルダColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _01_現在の名前() As String
            Get
                Return CType(Me(Me.tableDTFolder._01_現在の名前Column),String)
            End Get
            Set
                Me(Me.tableDTFolder._01_現在の名前Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _02_名前() As String
            Get
                Return CType(Me(Me.tableDTFolder._02_名前Column),String)
            End Get
            Set
                Me(Me.tableDTFolder._02_名前Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _03_サイズ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDTFolder._03_サイズColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFolder' にある列 '_03_サイズ' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFolder._03_サイズColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _04_作成日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFolder._04_作成日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFolder' にある列 '_04_作成日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFolder._04_作成日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _05_更新日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFolder._05_更新日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFolder' にある列 '_05_更新日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFolder._05_更新日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _06_アクセス日時() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDTFolder._06_アクセス日時Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル 'DTFolder' にある列 '_06_アクセス日時' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.tableDTFolder._06_アクセス日時Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_03_サイズNull() As Boolean
            Return Me.IsNull(Me.tableDTFolder._03_サイズColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_03_サイズNull()
            Me(Me.tableDTFolder._03_サイズColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_04_作成日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFolder._04_作成日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_04_作成日時Null()
            Me(Me.tableDTFolder._04_作成日時Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_05_更新日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFolder._05_更新日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_05_更新日時Null()
            Me(Me.tableDTFolder._05_更新日時Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_06_アクセス日時Null() As Boolean
            Return Me.IsNull(Me.tableDTFolder._06_アクセス日時Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_06_アクセス日時Null()
            Me(Me.tableDTFolder._06_アクセス日時Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DTFileRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DTFileRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTFileRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTFileRow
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
    Public Class DTDirRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DTDirRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTDirRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTDirRow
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
    Public Class DTSubDirRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DTSubDirRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTSubDirRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTSubDirRow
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
    Public Class DTSearchRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DTSearchRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTSearchRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTSearchRow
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
    Public Class DTFolderRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DTFolderRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DTFolderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DTFolderRow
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
