'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCert"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class dsCert
    Inherits Global.System.Data.DataSet
    
    Private tabledtCert As dtCertDataTable
    
    Private tabledtScoreDetail As dtScoreDetailDataTable
    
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
            If (Not (ds.Tables("dtCert")) Is Nothing) Then
                MyBase.Tables.Add(New dtCertDataTable(ds.Tables("dtCert")))
            End If
            If (Not (ds.Tables("dtScoreDetail")) Is Nothing) Then
                MyBase.Tables.Add(New dtScoreDetailDataTable(ds.Tables("dtScoreDetail")))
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
    Public ReadOnly Property dtCert() As dtCertDataTable
        Get
            Return Me.tabledtCert
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property dtScoreDetail() As dtScoreDetailDataTable
        Get
            Return Me.tabledtScoreDetail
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
        Dim cln As dsCert = CType(MyBase.Clone,dsCert)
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
            If (Not (ds.Tables("dtCert")) Is Nothing) Then
                MyBase.Tables.Add(New dtCertDataTable(ds.Tables("dtCert")))
            End If
            If (Not (ds.Tables("dtScoreDetail")) Is Nothing) Then
                MyBase.Tables.Add(New dtScoreDetailDataTable(ds.Tables("dtScoreDetail")))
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
        Me.tabledtCert = CType(MyBase.Tables("dtCert"),dtCertDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtCert) Is Nothing) Then
                Me.tabledtCert.InitVars
            End If
        End If
        Me.tabledtScoreDetail = CType(MyBase.Tables("dtScoreDetail"),dtScoreDetailDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledtScoreDetail) Is Nothing) Then
                Me.tabledtScoreDetail.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCert"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCert.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabledtCert = New dtCertDataTable()
        MyBase.Tables.Add(Me.tabledtCert)
        Me.tabledtScoreDetail = New dtScoreDetailDataTable()
        MyBase.Tables.Add(Me.tabledtScoreDetail)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtCert() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedtScoreDetail() As Boolean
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
        Dim ds As dsCert = New dsCert()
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
    
    Public Delegate Sub dtCertRowChangeEventHandler(ByVal sender As Object, ByVal e As dtCertRowChangeEvent)
    
    Public Delegate Sub dtScoreDetailRowChangeEventHandler(ByVal sender As Object, ByVal e As dtScoreDetailRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtCertDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnHunterName As Global.System.Data.DataColumn
        
        Private columnHunterDetail As Global.System.Data.DataColumn
        
        Private columnHunterStory As Global.System.Data.DataColumn
        
        Private columnScore1Hdr As Global.System.Data.DataColumn
        
        Private columnScore1Value As Global.System.Data.DataColumn
        
        Private columnScore2Hdr As Global.System.Data.DataColumn
        
        Private columnScore2Value As Global.System.Data.DataColumn
        
        Private columnScore3Hdr As Global.System.Data.DataColumn
        
        Private columnScore3Value As Global.System.Data.DataColumn
        
        Private columnScore4Hdr As Global.System.Data.DataColumn
        
        Private columnScore4Value As Global.System.Data.DataColumn
        
        Private columnScore5Hdr As Global.System.Data.DataColumn
        
        Private columnScore5Value As Global.System.Data.DataColumn
        
        Private columnScore6Hdr As Global.System.Data.DataColumn
        
        Private columnScore6Value As Global.System.Data.DataColumn
        
        Private columnScore7Hdr As Global.System.Data.DataColumn
        
        Private columnScore7Value As Global.System.Data.DataColumn
        
        Private columnScore8Hdr As Global.System.Data.DataColumn
        
        Private columnScore8Value As Global.System.Data.DataColumn
        
        Private columnScore9Hdr As Global.System.Data.DataColumn
        
        Private columnScore9Value As Global.System.Data.DataColumn
        
        Private columnPercentage1 As Global.System.Data.DataColumn
        
        Private columnPercentage2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtCert"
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
        Public ReadOnly Property HunterNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHunterName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HunterDetailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHunterDetail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HunterStoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHunterStory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score1HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore1Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore1Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score2HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore2Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore2Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score3HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore3Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score3ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore3Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score4HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore4Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score4ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore4Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score5HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore5Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score5ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore5Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score6HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore6Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score6ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore6Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score7HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore7Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score7ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore7Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score8HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore8Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score8ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore8Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score9HdrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore9Hdr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Score9ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore9Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Percentage1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentage1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Percentage2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentage2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtCertRow
            Get
                Return CType(Me.Rows(index),dtCertRow)
            End Get
        End Property
        
        Public Event dtCertRowChanging As dtCertRowChangeEventHandler
        
        Public Event dtCertRowChanged As dtCertRowChangeEventHandler
        
        Public Event dtCertRowDeleting As dtCertRowChangeEventHandler
        
        Public Event dtCertRowDeleted As dtCertRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtCertRow(ByVal row As dtCertRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtCertRow(ByVal HunterName As String, ByVal HunterDetail As String, ByVal HunterStory As String, ByVal Score1Hdr As String, ByVal Score1Value As String, ByVal Score2Hdr As String, ByVal Score2Value As String, ByVal Score3Hdr As String, ByVal Score3Value As String, ByVal Score4Hdr As String, ByVal Score4Value As String, ByVal Score5Hdr As String, ByVal Score5Value As String, ByVal Score6Hdr As String, ByVal Score6Value As String, ByVal Score7Hdr As String, ByVal Score7Value As String, ByVal Score8Hdr As String, ByVal Score8Value As String, ByVal Score9Hdr As String, ByVal Score9Value As String, ByVal Percentage1 As String, ByVal Percentage2 As String) As dtCertRow
            Dim rowdtCertRow As dtCertRow = CType(Me.NewRow,dtCertRow)
            Dim columnValuesArray() As Object = New Object() {HunterName, HunterDetail, HunterStory, Score1Hdr, Score1Value, Score2Hdr, Score2Value, Score3Hdr, Score3Value, Score4Hdr, Score4Value, Score5Hdr, Score5Value, Score6Hdr, Score6Value, Score7Hdr, Score7Value, Score8Hdr, Score8Value, Score9Hdr, Score9Value, Percentage1, Percentage2}
            rowdtCertRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtCertRow)
            Return rowdtCertRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtCertDataTable = CType(MyBase.Clone,dtCertDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtCertDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnHunterName = MyBase.Columns("HunterName")
            Me.columnHunterDetail = MyBase.Columns("HunterDetail")
            Me.columnHunterStory = MyBase.Columns("HunterStory")
            Me.columnScore1Hdr = MyBase.Columns("Score1Hdr")
            Me.columnScore1Value = MyBase.Columns("Score1Value")
            Me.columnScore2Hdr = MyBase.Columns("Score2Hdr")
            Me.columnScore2Value = MyBase.Columns("Score2Value")
            Me.columnScore3Hdr = MyBase.Columns("Score3Hdr")
            Me.columnScore3Value = MyBase.Columns("Score3Value")
            Me.columnScore4Hdr = MyBase.Columns("Score4Hdr")
            Me.columnScore4Value = MyBase.Columns("Score4Value")
            Me.columnScore5Hdr = MyBase.Columns("Score5Hdr")
            Me.columnScore5Value = MyBase.Columns("Score5Value")
            Me.columnScore6Hdr = MyBase.Columns("Score6Hdr")
            Me.columnScore6Value = MyBase.Columns("Score6Value")
            Me.columnScore7Hdr = MyBase.Columns("Score7Hdr")
            Me.columnScore7Value = MyBase.Columns("Score7Value")
            Me.columnScore8Hdr = MyBase.Columns("Score8Hdr")
            Me.columnScore8Value = MyBase.Columns("Score8Value")
            Me.columnScore9Hdr = MyBase.Columns("Score9Hdr")
            Me.columnScore9Value = MyBase.Columns("Score9Value")
            Me.columnPercentage1 = MyBase.Columns("Percentage1")
            Me.columnPercentage2 = MyBase.Columns("Percentage2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnHunterName = New Global.System.Data.DataColumn("HunterName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHunterName)
            Me.columnHunterDetail = New Global.System.Data.DataColumn("HunterDetail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHunterDetail)
            Me.columnHunterStory = New Global.System.Data.DataColumn("HunterStory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHunterStory)
            Me.columnScore1Hdr = New Global.System.Data.DataColumn("Score1Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore1Hdr)
            Me.columnScore1Value = New Global.System.Data.DataColumn("Score1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore1Value)
            Me.columnScore2Hdr = New Global.System.Data.DataColumn("Score2Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore2Hdr)
            Me.columnScore2Value = New Global.System.Data.DataColumn("Score2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore2Value)
            Me.columnScore3Hdr = New Global.System.Data.DataColumn("Score3Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore3Hdr)
            Me.columnScore3Value = New Global.System.Data.DataColumn("Score3Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore3Value)
            Me.columnScore4Hdr = New Global.System.Data.DataColumn("Score4Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore4Hdr)
            Me.columnScore4Value = New Global.System.Data.DataColumn("Score4Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore4Value)
            Me.columnScore5Hdr = New Global.System.Data.DataColumn("Score5Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore5Hdr)
            Me.columnScore5Value = New Global.System.Data.DataColumn("Score5Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore5Value)
            Me.columnScore6Hdr = New Global.System.Data.DataColumn("Score6Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore6Hdr)
            Me.columnScore6Value = New Global.System.Data.DataColumn("Score6Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore6Value)
            Me.columnScore7Hdr = New Global.System.Data.DataColumn("Score7Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore7Hdr)
            Me.columnScore7Value = New Global.System.Data.DataColumn("Score7Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore7Value)
            Me.columnScore8Hdr = New Global.System.Data.DataColumn("Score8Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore8Hdr)
            Me.columnScore8Value = New Global.System.Data.DataColumn("Score8Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore8Value)
            Me.columnScore9Hdr = New Global.System.Data.DataColumn("Score9Hdr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore9Hdr)
            Me.columnScore9Value = New Global.System.Data.DataColumn("Score9Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore9Value)
            Me.columnPercentage1 = New Global.System.Data.DataColumn("Percentage1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentage1)
            Me.columnPercentage2 = New Global.System.Data.DataColumn("Percentage2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentage2)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtCertRow() As dtCertRow
            Return CType(Me.NewRow,dtCertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtCertRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtCertRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtCertRowChangedEvent) Is Nothing) Then
                RaiseEvent dtCertRowChanged(Me, New dtCertRowChangeEvent(CType(e.Row,dtCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtCertRowChangingEvent) Is Nothing) Then
                RaiseEvent dtCertRowChanging(Me, New dtCertRowChangeEvent(CType(e.Row,dtCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtCertRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtCertRowDeleted(Me, New dtCertRowChangeEvent(CType(e.Row,dtCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtCertRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtCertRowDeleting(Me, New dtCertRowChangeEvent(CType(e.Row,dtCertRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtCertRow(ByVal row As dtCertRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCert = New dsCert()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtCertDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class dtScoreDetailDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCol1 As Global.System.Data.DataColumn
        
        Private columnCol1Value As Global.System.Data.DataColumn
        
        Private columnCol2 As Global.System.Data.DataColumn
        
        Private columnCol2Value As Global.System.Data.DataColumn
        
        Private columnLineDiff As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "dtScoreDetail"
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
        Public ReadOnly Property Col1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Col1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol1Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Col2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Col2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCol2Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LineDiffColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLineDiff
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As dtScoreDetailRow
            Get
                Return CType(Me.Rows(index),dtScoreDetailRow)
            End Get
        End Property
        
        Public Event dtScoreDetailRowChanging As dtScoreDetailRowChangeEventHandler
        
        Public Event dtScoreDetailRowChanged As dtScoreDetailRowChangeEventHandler
        
        Public Event dtScoreDetailRowDeleting As dtScoreDetailRowChangeEventHandler
        
        Public Event dtScoreDetailRowDeleted As dtScoreDetailRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddtScoreDetailRow(ByVal row As dtScoreDetailRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddtScoreDetailRow(ByVal Col1 As String, ByVal Col1Value As String, ByVal Col2 As String, ByVal Col2Value As String, ByVal LineDiff As String) As dtScoreDetailRow
            Dim rowdtScoreDetailRow As dtScoreDetailRow = CType(Me.NewRow,dtScoreDetailRow)
            Dim columnValuesArray() As Object = New Object() {Col1, Col1Value, Col2, Col2Value, LineDiff}
            rowdtScoreDetailRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdtScoreDetailRow)
            Return rowdtScoreDetailRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As dtScoreDetailDataTable = CType(MyBase.Clone,dtScoreDetailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New dtScoreDetailDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCol1 = MyBase.Columns("Col1")
            Me.columnCol1Value = MyBase.Columns("Col1Value")
            Me.columnCol2 = MyBase.Columns("Col2")
            Me.columnCol2Value = MyBase.Columns("Col2Value")
            Me.columnLineDiff = MyBase.Columns("LineDiff")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCol1 = New Global.System.Data.DataColumn("Col1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol1)
            Me.columnCol1Value = New Global.System.Data.DataColumn("Col1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol1Value)
            Me.columnCol2 = New Global.System.Data.DataColumn("Col2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol2)
            Me.columnCol2Value = New Global.System.Data.DataColumn("Col2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCol2Value)
            Me.columnLineDiff = New Global.System.Data.DataColumn("LineDiff", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLineDiff)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdtScoreDetailRow() As dtScoreDetailRow
            Return CType(Me.NewRow,dtScoreDetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtScoreDetailRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtScoreDetailRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtScoreDetailRowChangedEvent) Is Nothing) Then
                RaiseEvent dtScoreDetailRowChanged(Me, New dtScoreDetailRowChangeEvent(CType(e.Row,dtScoreDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtScoreDetailRowChangingEvent) Is Nothing) Then
                RaiseEvent dtScoreDetailRowChanging(Me, New dtScoreDetailRowChangeEvent(CType(e.Row,dtScoreDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtScoreDetailRowDeletedEvent) Is Nothing) Then
                RaiseEvent dtScoreDetailRowDeleted(Me, New dtScoreDetailRowChangeEvent(CType(e.Row,dtScoreDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtScoreDetailRowDeletingEvent) Is Nothing) Then
                RaiseEvent dtScoreDetailRowDeleting(Me, New dtScoreDetailRowChangeEvent(CType(e.Row,dtScoreDetailRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovedtScoreDetailRow(ByVal row As dtScoreDetailRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCert = New dsCert()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtScoreDetailDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtCertRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtCert As dtCertDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtCert = CType(Me.Table,dtCertDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HunterName() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.HunterNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HunterName' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.HunterNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HunterDetail() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.HunterDetailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HunterDetail' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.HunterDetailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HunterStory() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.HunterStoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HunterStory' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.HunterStoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score1Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score1HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score1Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score1HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score1Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score1ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score1Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score1ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score2Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score2HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score2Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score2HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score2Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score2ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score2Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score2ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score3Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score3HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score3Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score3HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score3Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score3ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score3Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score3ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score4Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score4HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score4Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score4HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score4Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score4ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score4Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score4ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score5Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score5HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score5Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score5HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score5Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score5ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score5Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score5ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score6Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score6HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score6Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score6HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score6Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score6ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score6Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score6ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score7Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score7HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score7Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score7HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score7Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score7ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score7Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score7ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score8Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score8HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score8Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score8HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score8Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score8ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score8Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score8ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score9Hdr() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score9HdrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score9Hdr' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score9HdrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score9Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Score9ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score9Value' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Score9ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Percentage1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage1' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Percentage1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtCert.Percentage2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage2' in table 'dtCert' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtCert.Percentage2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHunterNameNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.HunterNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHunterNameNull()
            Me(Me.tabledtCert.HunterNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHunterDetailNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.HunterDetailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHunterDetailNull()
            Me(Me.tabledtCert.HunterDetailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHunterStoryNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.HunterStoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHunterStoryNull()
            Me(Me.tabledtCert.HunterStoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore1HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score1HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore1HdrNull()
            Me(Me.tabledtCert.Score1HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore1ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score1ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore1ValueNull()
            Me(Me.tabledtCert.Score1ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore2HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score2HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore2HdrNull()
            Me(Me.tabledtCert.Score2HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore2ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score2ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore2ValueNull()
            Me(Me.tabledtCert.Score2ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore3HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score3HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore3HdrNull()
            Me(Me.tabledtCert.Score3HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore3ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score3ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore3ValueNull()
            Me(Me.tabledtCert.Score3ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore4HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score4HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore4HdrNull()
            Me(Me.tabledtCert.Score4HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore4ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score4ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore4ValueNull()
            Me(Me.tabledtCert.Score4ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore5HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score5HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore5HdrNull()
            Me(Me.tabledtCert.Score5HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore5ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score5ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore5ValueNull()
            Me(Me.tabledtCert.Score5ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore6HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score6HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore6HdrNull()
            Me(Me.tabledtCert.Score6HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore6ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score6ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore6ValueNull()
            Me(Me.tabledtCert.Score6ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore7HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score7HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore7HdrNull()
            Me(Me.tabledtCert.Score7HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore7ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score7ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore7ValueNull()
            Me(Me.tabledtCert.Score7ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore8HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score8HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore8HdrNull()
            Me(Me.tabledtCert.Score8HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore8ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score8ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore8ValueNull()
            Me(Me.tabledtCert.Score8ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore9HdrNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score9HdrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore9HdrNull()
            Me(Me.tabledtCert.Score9HdrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScore9ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtCert.Score9ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScore9ValueNull()
            Me(Me.tabledtCert.Score9ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentage1Null() As Boolean
            Return Me.IsNull(Me.tabledtCert.Percentage1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentage1Null()
            Me(Me.tabledtCert.Percentage1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentage2Null() As Boolean
            Return Me.IsNull(Me.tabledtCert.Percentage2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentage2Null()
            Me(Me.tabledtCert.Percentage2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtScoreDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tabledtScoreDetail As dtScoreDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtScoreDetail = CType(Me.Table,dtScoreDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Col1() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtScoreDetail.Col1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col1' in table 'dtScoreDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtScoreDetail.Col1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Col1Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtScoreDetail.Col1ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col1Value' in table 'dtScoreDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtScoreDetail.Col1ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Col2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtScoreDetail.Col2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col2' in table 'dtScoreDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtScoreDetail.Col2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Col2Value() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtScoreDetail.Col2ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col2Value' in table 'dtScoreDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtScoreDetail.Col2ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LineDiff() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtScoreDetail.LineDiffColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LineDiff' in table 'dtScoreDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtScoreDetail.LineDiffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCol1Null() As Boolean
            Return Me.IsNull(Me.tabledtScoreDetail.Col1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCol1Null()
            Me(Me.tabledtScoreDetail.Col1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCol1ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtScoreDetail.Col1ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCol1ValueNull()
            Me(Me.tabledtScoreDetail.Col1ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCol2Null() As Boolean
            Return Me.IsNull(Me.tabledtScoreDetail.Col2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCol2Null()
            Me(Me.tabledtScoreDetail.Col2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCol2ValueNull() As Boolean
            Return Me.IsNull(Me.tabledtScoreDetail.Col2ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCol2ValueNull()
            Me(Me.tabledtScoreDetail.Col2ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLineDiffNull() As Boolean
            Return Me.IsNull(Me.tabledtScoreDetail.LineDiffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLineDiffNull()
            Me(Me.tabledtScoreDetail.LineDiffColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class dtCertRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtCertRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtCertRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtCertRow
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
    Public Class dtScoreDetailRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As dtScoreDetailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As dtScoreDetailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As dtScoreDetailRow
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
