'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("StickerDB_EvdafenDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class StickerDB_EvdafenDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableStoricoArticolo As StoricoArticoloDataTable
    
    Private tableGestionaleKit As GestionaleKitDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("StoricoArticolo")) Is Nothing) Then
                MyBase.Tables.Add(New StoricoArticoloDataTable(ds.Tables("StoricoArticolo")))
            End If
            If (Not (ds.Tables("GestionaleKit")) Is Nothing) Then
                MyBase.Tables.Add(New GestionaleKitDataTable(ds.Tables("GestionaleKit")))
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
    Public ReadOnly Property StoricoArticolo() As StoricoArticoloDataTable
        Get
            Return Me.tableStoricoArticolo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GestionaleKit() As GestionaleKitDataTable
        Get
            Return Me.tableGestionaleKit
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
        Dim cln As StickerDB_EvdafenDataSet = CType(MyBase.Clone,StickerDB_EvdafenDataSet)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("StoricoArticolo")) Is Nothing) Then
                MyBase.Tables.Add(New StoricoArticoloDataTable(ds.Tables("StoricoArticolo")))
            End If
            If (Not (ds.Tables("GestionaleKit")) Is Nothing) Then
                MyBase.Tables.Add(New GestionaleKitDataTable(ds.Tables("GestionaleKit")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
        Me.tableStoricoArticolo = CType(MyBase.Tables("StoricoArticolo"),StoricoArticoloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStoricoArticolo) Is Nothing) Then
                Me.tableStoricoArticolo.InitVars
            End If
        End If
        Me.tableGestionaleKit = CType(MyBase.Tables("GestionaleKit"),GestionaleKitDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGestionaleKit) Is Nothing) Then
                Me.tableGestionaleKit.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "StickerDB_EvdafenDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/StickerDB_EvdafenDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableStoricoArticolo = New StoricoArticoloDataTable()
        MyBase.Tables.Add(Me.tableStoricoArticolo)
        Me.tableGestionaleKit = New GestionaleKitDataTable()
        MyBase.Tables.Add(Me.tableGestionaleKit)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStoricoArticolo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeGestionaleKit() As Boolean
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
        Dim ds As StickerDB_EvdafenDataSet = New StickerDB_EvdafenDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StoricoArticoloDataTable
        Inherits Global.System.Data.TypedTableBase(Of StoricoArticoloRow)
        
        Private columnUserIns As Global.System.Data.DataColumn
        
        Private columnDataIns As Global.System.Data.DataColumn
        
        Private columnUserMod As Global.System.Data.DataColumn
        
        Private columnDataMod As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnRelease As Global.System.Data.DataColumn
        
        Private columnStato As Global.System.Data.DataColumn
        
        Private columnChiaveArticolo As Global.System.Data.DataColumn
        
        Private columnA001 As Global.System.Data.DataColumn
        
        Private columnA002 As Global.System.Data.DataColumn
        
        Private columnA003 As Global.System.Data.DataColumn
        
        Private columnA004 As Global.System.Data.DataColumn
        
        Private columnA005 As Global.System.Data.DataColumn
        
        Private columnA006 As Global.System.Data.DataColumn
        
        Private columnA007 As Global.System.Data.DataColumn
        
        Private columnA008 As Global.System.Data.DataColumn
        
        Private columnA009 As Global.System.Data.DataColumn
        
        Private columnA010 As Global.System.Data.DataColumn
        
        Private columnA011 As Global.System.Data.DataColumn
        
        Private columnA012 As Global.System.Data.DataColumn
        
        Private columnA013 As Global.System.Data.DataColumn
        
        Private columnA014 As Global.System.Data.DataColumn
        
        Private columnA015 As Global.System.Data.DataColumn
        
        Private columnA016 As Global.System.Data.DataColumn
        
        Private columnA017 As Global.System.Data.DataColumn
        
        Private columnA018 As Global.System.Data.DataColumn
        
        Private columnA019 As Global.System.Data.DataColumn
        
        Private columnA020 As Global.System.Data.DataColumn
        
        Private columnA021 As Global.System.Data.DataColumn
        
        Private columnA022 As Global.System.Data.DataColumn
        
        Private columnA023 As Global.System.Data.DataColumn
        
        Private columnA024 As Global.System.Data.DataColumn
        
        Private columnA025 As Global.System.Data.DataColumn
        
        Private columnA026 As Global.System.Data.DataColumn
        
        Private columnA027 As Global.System.Data.DataColumn
        
        Private columnA028 As Global.System.Data.DataColumn
        
        Private columnA029 As Global.System.Data.DataColumn
        
        Private columnA030 As Global.System.Data.DataColumn
        
        Private columnA031 As Global.System.Data.DataColumn
        
        Private columnA032 As Global.System.Data.DataColumn
        
        Private columnA033 As Global.System.Data.DataColumn
        
        Private columnA034 As Global.System.Data.DataColumn
        
        Private columnA035 As Global.System.Data.DataColumn
        
        Private columnA036 As Global.System.Data.DataColumn
        
        Private columnA037 As Global.System.Data.DataColumn
        
        Private columnA038 As Global.System.Data.DataColumn
        
        Private columnA039 As Global.System.Data.DataColumn
        
        Private columnA040 As Global.System.Data.DataColumn
        
        Private columnA041 As Global.System.Data.DataColumn
        
        Private columnA042 As Global.System.Data.DataColumn
        
        Private columnA043 As Global.System.Data.DataColumn
        
        Private columnA044 As Global.System.Data.DataColumn
        
        Private columnA045 As Global.System.Data.DataColumn
        
        Private columnA046 As Global.System.Data.DataColumn
        
        Private columnA047 As Global.System.Data.DataColumn
        
        Private columnA048 As Global.System.Data.DataColumn
        
        Private columnA049 As Global.System.Data.DataColumn
        
        Private columnA050 As Global.System.Data.DataColumn
        
        Private columnA051 As Global.System.Data.DataColumn
        
        Private columnA052 As Global.System.Data.DataColumn
        
        Private columnA053 As Global.System.Data.DataColumn
        
        Private columnA054 As Global.System.Data.DataColumn
        
        Private columnA055 As Global.System.Data.DataColumn
        
        Private columnA056 As Global.System.Data.DataColumn
        
        Private columnA057 As Global.System.Data.DataColumn
        
        Private columnA058 As Global.System.Data.DataColumn
        
        Private columnA059 As Global.System.Data.DataColumn
        
        Private columnA060 As Global.System.Data.DataColumn
        
        Private columnA061 As Global.System.Data.DataColumn
        
        Private columnA062 As Global.System.Data.DataColumn
        
        Private columnA063 As Global.System.Data.DataColumn
        
        Private columnA064 As Global.System.Data.DataColumn
        
        Private columnA065 As Global.System.Data.DataColumn
        
        Private columnA066 As Global.System.Data.DataColumn
        
        Private columnA067 As Global.System.Data.DataColumn
        
        Private columnA068 As Global.System.Data.DataColumn
        
        Private columnA069 As Global.System.Data.DataColumn
        
        Private columnA070 As Global.System.Data.DataColumn
        
        Private columnA071 As Global.System.Data.DataColumn
        
        Private columnA072 As Global.System.Data.DataColumn
        
        Private columnA073 As Global.System.Data.DataColumn
        
        Private columnA074 As Global.System.Data.DataColumn
        
        Private columnA075 As Global.System.Data.DataColumn
        
        Private columnA076 As Global.System.Data.DataColumn
        
        Private columnA077 As Global.System.Data.DataColumn
        
        Private columnA078 As Global.System.Data.DataColumn
        
        Private columnA079 As Global.System.Data.DataColumn
        
        Private columnA080 As Global.System.Data.DataColumn
        
        Private columnA081 As Global.System.Data.DataColumn
        
        Private columnA082 As Global.System.Data.DataColumn
        
        Private columnA083 As Global.System.Data.DataColumn
        
        Private columnA084 As Global.System.Data.DataColumn
        
        Private columnA085 As Global.System.Data.DataColumn
        
        Private columnA086 As Global.System.Data.DataColumn
        
        Private columnA087 As Global.System.Data.DataColumn
        
        Private columnA088 As Global.System.Data.DataColumn
        
        Private columnA089 As Global.System.Data.DataColumn
        
        Private columnA090 As Global.System.Data.DataColumn
        
        Private columnA091 As Global.System.Data.DataColumn
        
        Private columnA092 As Global.System.Data.DataColumn
        
        Private columnA093 As Global.System.Data.DataColumn
        
        Private columnA094 As Global.System.Data.DataColumn
        
        Private columnA095 As Global.System.Data.DataColumn
        
        Private columnA096 As Global.System.Data.DataColumn
        
        Private columnA097 As Global.System.Data.DataColumn
        
        Private columnA098 As Global.System.Data.DataColumn
        
        Private columnA099 As Global.System.Data.DataColumn
        
        Private columnA100 As Global.System.Data.DataColumn
        
        Private columnA101 As Global.System.Data.DataColumn
        
        Private columnA102 As Global.System.Data.DataColumn
        
        Private columnA103 As Global.System.Data.DataColumn
        
        Private columnA104 As Global.System.Data.DataColumn
        
        Private columnA105 As Global.System.Data.DataColumn
        
        Private columnA106 As Global.System.Data.DataColumn
        
        Private columnA107 As Global.System.Data.DataColumn
        
        Private columnA108 As Global.System.Data.DataColumn
        
        Private columnA109 As Global.System.Data.DataColumn
        
        Private columnA110 As Global.System.Data.DataColumn
        
        Private columnA111 As Global.System.Data.DataColumn
        
        Private columnA112 As Global.System.Data.DataColumn
        
        Private columnA113 As Global.System.Data.DataColumn
        
        Private columnA114 As Global.System.Data.DataColumn
        
        Private columnA115 As Global.System.Data.DataColumn
        
        Private columnA116 As Global.System.Data.DataColumn
        
        Private columnA117 As Global.System.Data.DataColumn
        
        Private columnA118 As Global.System.Data.DataColumn
        
        Private columnA119 As Global.System.Data.DataColumn
        
        Private columnA120 As Global.System.Data.DataColumn
        
        Private columnA121 As Global.System.Data.DataColumn
        
        Private columnA122 As Global.System.Data.DataColumn
        
        Private columnA123 As Global.System.Data.DataColumn
        
        Private columnA124 As Global.System.Data.DataColumn
        
        Private columnA125 As Global.System.Data.DataColumn
        
        Private columnA126 As Global.System.Data.DataColumn
        
        Private columnA127 As Global.System.Data.DataColumn
        
        Private columnA128 As Global.System.Data.DataColumn
        
        Private columnA129 As Global.System.Data.DataColumn
        
        Private columnA130 As Global.System.Data.DataColumn
        
        Private columnA131 As Global.System.Data.DataColumn
        
        Private columnA132 As Global.System.Data.DataColumn
        
        Private columnA133 As Global.System.Data.DataColumn
        
        Private columnA134 As Global.System.Data.DataColumn
        
        Private columnA135 As Global.System.Data.DataColumn
        
        Private columnA136 As Global.System.Data.DataColumn
        
        Private columnA137 As Global.System.Data.DataColumn
        
        Private columnA138 As Global.System.Data.DataColumn
        
        Private columnA139 As Global.System.Data.DataColumn
        
        Private columnA140 As Global.System.Data.DataColumn
        
        Private columnA141 As Global.System.Data.DataColumn
        
        Private columnA142 As Global.System.Data.DataColumn
        
        Private columnA143 As Global.System.Data.DataColumn
        
        Private columnA144 As Global.System.Data.DataColumn
        
        Private columnA145 As Global.System.Data.DataColumn
        
        Private columnA146 As Global.System.Data.DataColumn
        
        Private columnA147 As Global.System.Data.DataColumn
        
        Private columnA148 As Global.System.Data.DataColumn
        
        Private columnA149 As Global.System.Data.DataColumn
        
        Private columnA150 As Global.System.Data.DataColumn
        
        Private columnA151 As Global.System.Data.DataColumn
        
        Private columnA152 As Global.System.Data.DataColumn
        
        Private columnA153 As Global.System.Data.DataColumn
        
        Private columnA154 As Global.System.Data.DataColumn
        
        Private columnA155 As Global.System.Data.DataColumn
        
        Private columnA156 As Global.System.Data.DataColumn
        
        Private columnA157 As Global.System.Data.DataColumn
        
        Private columnA158 As Global.System.Data.DataColumn
        
        Private columnA159 As Global.System.Data.DataColumn
        
        Private columnA160 As Global.System.Data.DataColumn
        
        Private columnA161 As Global.System.Data.DataColumn
        
        Private columnA162 As Global.System.Data.DataColumn
        
        Private columnA163 As Global.System.Data.DataColumn
        
        Private columnA164 As Global.System.Data.DataColumn
        
        Private columnA165 As Global.System.Data.DataColumn
        
        Private columnA166 As Global.System.Data.DataColumn
        
        Private columnA167 As Global.System.Data.DataColumn
        
        Private columnA168 As Global.System.Data.DataColumn
        
        Private columnA169 As Global.System.Data.DataColumn
        
        Private columnA170 As Global.System.Data.DataColumn
        
        Private columnA171 As Global.System.Data.DataColumn
        
        Private columnA172 As Global.System.Data.DataColumn
        
        Private columnA173 As Global.System.Data.DataColumn
        
        Private columnA174 As Global.System.Data.DataColumn
        
        Private columnA175 As Global.System.Data.DataColumn
        
        Private columnA176 As Global.System.Data.DataColumn
        
        Private columnA177 As Global.System.Data.DataColumn
        
        Private columnA178 As Global.System.Data.DataColumn
        
        Private columnA179 As Global.System.Data.DataColumn
        
        Private columnA180 As Global.System.Data.DataColumn
        
        Private columnA181 As Global.System.Data.DataColumn
        
        Private columnA182 As Global.System.Data.DataColumn
        
        Private columnA183 As Global.System.Data.DataColumn
        
        Private columnA184 As Global.System.Data.DataColumn
        
        Private columnA185 As Global.System.Data.DataColumn
        
        Private columnA186 As Global.System.Data.DataColumn
        
        Private columnA187 As Global.System.Data.DataColumn
        
        Private columnA188 As Global.System.Data.DataColumn
        
        Private columnA189 As Global.System.Data.DataColumn
        
        Private columnA190 As Global.System.Data.DataColumn
        
        Private columnA191 As Global.System.Data.DataColumn
        
        Private columnA192 As Global.System.Data.DataColumn
        
        Private columnA193 As Global.System.Data.DataColumn
        
        Private columnA194 As Global.System.Data.DataColumn
        
        Private columnA195 As Global.System.Data.DataColumn
        
        Private columnA196 As Global.System.Data.DataColumn
        
        Private columnA197 As Global.System.Data.DataColumn
        
        Private columnA198 As Global.System.Data.DataColumn
        
        Private columnA199 As Global.System.Data.DataColumn
        
        Public Event StoricoArticoloRowChanging As StoricoArticoloRowChangeEventHandler
        
        Public Event StoricoArticoloRowChanged As StoricoArticoloRowChangeEventHandler
        
        Public Event StoricoArticoloRowDeleting As StoricoArticoloRowChangeEventHandler
        
        Public Event StoricoArticoloRowDeleted As StoricoArticoloRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "StoricoArticolo"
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
        Public ReadOnly Property UserInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserIns
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataInsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataIns
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserMod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataMod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReleaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelease
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStato
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ChiaveArticoloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnChiaveArticolo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A001Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA001
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A002Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA002
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A003Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA003
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A004Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA004
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A005Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA005
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A006Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA006
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A007Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA007
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A008Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA008
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A009Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA009
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A010Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA010
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A011Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA011
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A012Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA012
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A013Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA013
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A014Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA014
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A015Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA015
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A016Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA016
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A017Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA017
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A018Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA018
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A019Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA019
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A020Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA020
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A021Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA021
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A022Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA022
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A023Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA023
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A024Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA024
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A025Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA025
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A026Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA026
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A027Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA027
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A028Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA028
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A029Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA029
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A030Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA030
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A031Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA031
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A032Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA032
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A033Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA033
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A034Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA034
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A035Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA035
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A036Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA036
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A037Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA037
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A038Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA038
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A039Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA039
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A040Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA040
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A041Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA041
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A042Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA042
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A043Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA043
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A044Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA044
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A045Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA045
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A046Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA046
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A047Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA047
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A048Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA048
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A049Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA049
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A050Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA050
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property A051Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnA051
            End Get
        End Property
        
    End Class
    
End Class
