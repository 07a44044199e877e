Option Compare Text
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DBMS_Evravel_NL_DataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DBMS_Evravel_NL_DataSet
    Inherits Global.System.Data.DataSet
    
    Private tableConductores_NL As Conductores_NLDataTable
    
    Private tableAisladores_NL As Aisladores_NLDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("Conductores_NL")) Is Nothing) Then
                MyBase.Tables.Add(New Conductores_NLDataTable(ds.Tables("Conductores_NL")))
            End If
            If (Not (ds.Tables("Aisladores_NL")) Is Nothing) Then
                MyBase.Tables.Add(New Aisladores_NLDataTable(ds.Tables("Aisladores_NL")))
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Conductores_NL() As Conductores_NLDataTable
        Get
            Return Me.tableConductores_NL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Aisladores_NL() As Aisladores_NLDataTable
        Get
            Return Me.tableAisladores_NL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DBMS_Evravel_NL_DataSet = CType(MyBase.Clone,DBMS_Evravel_NL_DataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Conductores_NL")) Is Nothing) Then
                MyBase.Tables.Add(New Conductores_NLDataTable(ds.Tables("Conductores_NL")))
            End If
            If (Not (ds.Tables("Aisladores_NL")) Is Nothing) Then
                MyBase.Tables.Add(New Aisladores_NLDataTable(ds.Tables("Aisladores_NL")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableConductores_NL = CType(MyBase.Tables("Conductores_NL"),Conductores_NLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableConductores_NL) Is Nothing) Then
                Me.tableConductores_NL.InitVars
            End If
        End If
        Me.tableAisladores_NL = CType(MyBase.Tables("Aisladores_NL"),Aisladores_NLDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAisladores_NL) Is Nothing) Then
                Me.tableAisladores_NL.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DBMS_Evravel_NL_DataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DBMS_Evravel_NL_DataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableConductores_NL = New Conductores_NLDataTable()
        MyBase.Tables.Add(Me.tableConductores_NL)
        Me.tableAisladores_NL = New Aisladores_NLDataTable()
        MyBase.Tables.Add(Me.tableAisladores_NL)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeConductores_NL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAisladores_NL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Conductores_NLRowChangeEventHandler(ByVal sender As Object, ByVal e As Conductores_NLRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Aisladores_NLRowChangeEventHandler(ByVal sender As Object, ByVal e As Aisladores_NLRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Conductores_NLDataTable
        Inherits Global.System.Data.TypedTableBase(Of Conductores_NLRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnNombre As Global.System.Data.DataColumn
        
        Private columnTipo As Global.System.Data.DataColumn
        
        Private _columnSección__mm__ As Global.System.Data.DataColumn
        
        Private _columnDiámetro_exterior__mm_ As Global.System.Data.DataColumn
        
        Private _columnPeso_unitario__kg_m_ As Global.System.Data.DataColumn
        
        Private _columnCarga_de_rotura__daN_ As Global.System.Data.DataColumn
        
        Private _columnReferencia_temperatura__º_ As Global.System.Data.DataColumn
        
        Private _columnHilo_Ext_Mód_Elasticidad__daN_mm__ As Global.System.Data.DataColumn
        
        Private _columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_ As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Esf_Def_A0 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Esf_Def_A1 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Esf_Def_A2 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Esf_Def_A3 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Esf_Def_A4 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Fluencia_C0 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Fluencia_C1 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Fluencia_C2 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Fluencia_C3 As Global.System.Data.DataColumn
        
        Private columnHilos_Ext_Fluencia_C4 As Global.System.Data.DataColumn
        
        Private columnHilosInt_Ext_Diferentes As Global.System.Data.DataColumn
        
        Private _columnHilos_Int_Mód_Elasticidad__daN_mm__ As Global.System.Data.DataColumn
        
        Private _columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_ As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Esf_Def_B0 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Esf_Def_B1 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Esf_Def_B2 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Esf_Def_B3 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Esf_Def_B4 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Fluencia_D0 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Fluencia_D1 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Fluencia_D2 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Fluencia_D3 As Global.System.Data.DataColumn
        
        Private columnHilos_Int_Fluencia_D4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Conductores_NL"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NombreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNombre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Sección__mm__Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnSección__mm__
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Diámetro_exterior__mm_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnDiámetro_exterior__mm_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Peso_unitario__kg_m_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPeso_unitario__kg_m_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Carga_de_rotura__daN_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnCarga_de_rotura__daN_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Referencia_temperatura__º_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnReferencia_temperatura__º_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Hilo_Ext_Mód_Elasticidad__daN_mm__Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Esf_Def_A0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Esf_Def_A0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Esf_Def_A1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Esf_Def_A1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Esf_Def_A2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Esf_Def_A2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Esf_Def_A3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Esf_Def_A3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Esf_Def_A4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Esf_Def_A4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Fluencia_C0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Fluencia_C0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Fluencia_C1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Fluencia_C1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Fluencia_C2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Fluencia_C2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Fluencia_C3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Fluencia_C3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Ext_Fluencia_C4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Ext_Fluencia_C4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HilosInt_Ext_DiferentesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilosInt_Ext_Diferentes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Hilos_Int_Mód_Elasticidad__daN_mm__Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnHilos_Int_Mód_Elasticidad__daN_mm__
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Esf_Def_B0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Esf_Def_B0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Esf_Def_B1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Esf_Def_B1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Esf_Def_B2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Esf_Def_B2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Esf_Def_B3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Esf_Def_B3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Esf_Def_B4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Esf_Def_B4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Fluencia_D0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Fluencia_D0
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Fluencia_D1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Fluencia_D1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Fluencia_D2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Fluencia_D2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Fluencia_D3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Fluencia_D3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Hilos_Int_Fluencia_D4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnHilos_Int_Fluencia_D4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Conductores_NLRow
            Get
                Return CType(Me.Rows(index),Conductores_NLRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Conductores_NLRowChanging As Conductores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Conductores_NLRowChanged As Conductores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Conductores_NLRowDeleting As Conductores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Conductores_NLRowDeleted As Conductores_NLRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddConductores_NLRow(ByVal row As Conductores_NLRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddConductores_NLRow(ByVal Nombre As String, ByVal Tipo As String, ByVal _Sección__mm__ As Double, ByVal _Diámetro_exterior__mm_ As Double, ByVal _Peso_unitario__kg_m_ As Double, ByVal _Carga_de_rotura__daN_ As Double, ByVal _Referencia_temperatura__º_ As Double, ByVal _Hilo_Ext_Mód_Elasticidad__daN_mm__ As Double, ByVal _Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_ As Double, ByVal Hilos_Ext_Esf_Def_A0 As Double, ByVal Hilos_Ext_Esf_Def_A1 As Double, ByVal Hilos_Ext_Esf_Def_A2 As Double, ByVal Hilos_Ext_Esf_Def_A3 As Double, ByVal Hilos_Ext_Esf_Def_A4 As Double, ByVal Hilos_Ext_Fluencia_C0 As Double, ByVal Hilos_Ext_Fluencia_C1 As Double, ByVal Hilos_Ext_Fluencia_C2 As Double, ByVal Hilos_Ext_Fluencia_C3 As Double, ByVal Hilos_Ext_Fluencia_C4 As Double, ByVal HilosInt_Ext_Diferentes As Boolean, ByVal _Hilos_Int_Mód_Elasticidad__daN_mm__ As Double, ByVal _Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_ As Double, ByVal Hilos_Int_Esf_Def_B0 As Double, ByVal Hilos_Int_Esf_Def_B1 As Double, ByVal Hilos_Int_Esf_Def_B2 As Double, ByVal Hilos_Int_Esf_Def_B3 As Double, ByVal Hilos_Int_Esf_Def_B4 As Double, ByVal Hilos_Int_Fluencia_D0 As Double, ByVal Hilos_Int_Fluencia_D1 As Double, ByVal Hilos_Int_Fluencia_D2 As Double, ByVal Hilos_Int_Fluencia_D3 As Double, ByVal Hilos_Int_Fluencia_D4 As Double) As Conductores_NLRow
            Dim rowConductores_NLRow As Conductores_NLRow = CType(Me.NewRow,Conductores_NLRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nombre, Tipo, _Sección__mm__, _Diámetro_exterior__mm_, _Peso_unitario__kg_m_, _Carga_de_rotura__daN_, _Referencia_temperatura__º_, _Hilo_Ext_Mód_Elasticidad__daN_mm__, _Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_, Hilos_Ext_Esf_Def_A0, Hilos_Ext_Esf_Def_A1, Hilos_Ext_Esf_Def_A2, Hilos_Ext_Esf_Def_A3, Hilos_Ext_Esf_Def_A4, Hilos_Ext_Fluencia_C0, Hilos_Ext_Fluencia_C1, Hilos_Ext_Fluencia_C2, Hilos_Ext_Fluencia_C3, Hilos_Ext_Fluencia_C4, HilosInt_Ext_Diferentes, _Hilos_Int_Mód_Elasticidad__daN_mm__, _Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_, Hilos_Int_Esf_Def_B0, Hilos_Int_Esf_Def_B1, Hilos_Int_Esf_Def_B2, Hilos_Int_Esf_Def_B3, Hilos_Int_Esf_Def_B4, Hilos_Int_Fluencia_D0, Hilos_Int_Fluencia_D1, Hilos_Int_Fluencia_D2, Hilos_Int_Fluencia_D3, Hilos_Int_Fluencia_D4}
            rowConductores_NLRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowConductores_NLRow)
            Return rowConductores_NLRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As Conductores_NLRow
            Return CType(Me.Rows.Find(New Object() {ID}),Conductores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Conductores_NLDataTable = CType(MyBase.Clone,Conductores_NLDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Conductores_NLDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnNombre = MyBase.Columns("Nombre")
            Me.columnTipo = MyBase.Columns("Tipo")
            Me._columnSección__mm__ = MyBase.Columns("Sección (mm²)")
            Me._columnDiámetro_exterior__mm_ = MyBase.Columns("Diámetro exterior (mm)")
            Me._columnPeso_unitario__kg_m_ = MyBase.Columns("Peso unitario (kg/m)")
            Me._columnCarga_de_rotura__daN_ = MyBase.Columns("Carga de rotura (daN)")
            Me._columnReferencia_temperatura__º_ = MyBase.Columns("Referencia temperatura (º)")
            Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__ = MyBase.Columns("Hilo Ext Mód Elasticidad (daN/mm²)")
            Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_ = MyBase.Columns("Hilo Ext Coef Dil Térmica (ºCe-1x10e-6)")
            Me.columnHilos_Ext_Esf_Def_A0 = MyBase.Columns("Hilos Ext Esf_Def A0")
            Me.columnHilos_Ext_Esf_Def_A1 = MyBase.Columns("Hilos Ext Esf_Def A1")
            Me.columnHilos_Ext_Esf_Def_A2 = MyBase.Columns("Hilos Ext Esf_Def A2")
            Me.columnHilos_Ext_Esf_Def_A3 = MyBase.Columns("Hilos Ext Esf_Def A3")
            Me.columnHilos_Ext_Esf_Def_A4 = MyBase.Columns("Hilos Ext Esf_Def A4")
            Me.columnHilos_Ext_Fluencia_C0 = MyBase.Columns("Hilos Ext Fluencia C0")
            Me.columnHilos_Ext_Fluencia_C1 = MyBase.Columns("Hilos Ext Fluencia C1")
            Me.columnHilos_Ext_Fluencia_C2 = MyBase.Columns("Hilos Ext Fluencia C2")
            Me.columnHilos_Ext_Fluencia_C3 = MyBase.Columns("Hilos Ext Fluencia C3")
            Me.columnHilos_Ext_Fluencia_C4 = MyBase.Columns("Hilos Ext Fluencia C4")
            Me.columnHilosInt_Ext_Diferentes = MyBase.Columns("HilosInt_Ext_Diferentes")
            Me._columnHilos_Int_Mód_Elasticidad__daN_mm__ = MyBase.Columns("Hilos Int Mód Elasticidad (daN/mm²)")
            Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_ = MyBase.Columns("Hilos Int Coef Dil Térmica (ºCe-1x10e-6)")
            Me.columnHilos_Int_Esf_Def_B0 = MyBase.Columns("Hilos Int Esf_Def B0")
            Me.columnHilos_Int_Esf_Def_B1 = MyBase.Columns("Hilos Int Esf_Def B1")
            Me.columnHilos_Int_Esf_Def_B2 = MyBase.Columns("Hilos Int Esf_Def B2")
            Me.columnHilos_Int_Esf_Def_B3 = MyBase.Columns("Hilos Int Esf_Def B3")
            Me.columnHilos_Int_Esf_Def_B4 = MyBase.Columns("Hilos Int Esf_Def B4")
            Me.columnHilos_Int_Fluencia_D0 = MyBase.Columns("Hilos Int Fluencia D0")
            Me.columnHilos_Int_Fluencia_D1 = MyBase.Columns("Hilos Int Fluencia D1")
            Me.columnHilos_Int_Fluencia_D2 = MyBase.Columns("Hilos Int Fluencia D2")
            Me.columnHilos_Int_Fluencia_D3 = MyBase.Columns("Hilos Int Fluencia D3")
            Me.columnHilos_Int_Fluencia_D4 = MyBase.Columns("Hilos Int Fluencia D4")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnNombre = New Global.System.Data.DataColumn("Nombre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombre)
            Me.columnTipo = New Global.System.Data.DataColumn("Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo)
            Me._columnSección__mm__ = New Global.System.Data.DataColumn("Sección (mm²)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnSección__mm__.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnSección__mm__")
            Me._columnSección__mm__.ExtendedProperties.Add("Generator_UserColumnName", "Sección (mm²)")
            MyBase.Columns.Add(Me._columnSección__mm__)
            Me._columnDiámetro_exterior__mm_ = New Global.System.Data.DataColumn("Diámetro exterior (mm)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnDiámetro_exterior__mm_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnDiámetro_exterior__mm_")
            Me._columnDiámetro_exterior__mm_.ExtendedProperties.Add("Generator_UserColumnName", "Diámetro exterior (mm)")
            MyBase.Columns.Add(Me._columnDiámetro_exterior__mm_)
            Me._columnPeso_unitario__kg_m_ = New Global.System.Data.DataColumn("Peso unitario (kg/m)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnPeso_unitario__kg_m_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnPeso_unitario__kg_m_")
            Me._columnPeso_unitario__kg_m_.ExtendedProperties.Add("Generator_UserColumnName", "Peso unitario (kg/m)")
            MyBase.Columns.Add(Me._columnPeso_unitario__kg_m_)
            Me._columnCarga_de_rotura__daN_ = New Global.System.Data.DataColumn("Carga de rotura (daN)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnCarga_de_rotura__daN_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnCarga_de_rotura__daN_")
            Me._columnCarga_de_rotura__daN_.ExtendedProperties.Add("Generator_UserColumnName", "Carga de rotura (daN)")
            MyBase.Columns.Add(Me._columnCarga_de_rotura__daN_)
            Me._columnReferencia_temperatura__º_ = New Global.System.Data.DataColumn("Referencia temperatura (º)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnReferencia_temperatura__º_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnReferencia_temperatura__º_")
            Me._columnReferencia_temperatura__º_.ExtendedProperties.Add("Generator_UserColumnName", "Referencia temperatura (º)")
            MyBase.Columns.Add(Me._columnReferencia_temperatura__º_)
            Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__ = New Global.System.Data.DataColumn("Hilo Ext Mód Elasticidad (daN/mm²)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnHilo_Ext_Mód_Elasticidad__daN_mm__")
            Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__.ExtendedProperties.Add("Generator_UserColumnName", "Hilo Ext Mód Elasticidad (daN/mm²)")
            MyBase.Columns.Add(Me._columnHilo_Ext_Mód_Elasticidad__daN_mm__)
            Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_ = New Global.System.Data.DataColumn("Hilo Ext Coef Dil Térmica (ºCe-1x10e-6)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_")
            Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_.ExtendedProperties.Add("Generator_UserColumnName", "Hilo Ext Coef Dil Térmica (ºCe-1x10e-6)")
            MyBase.Columns.Add(Me._columnHilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_)
            Me.columnHilos_Ext_Esf_Def_A0 = New Global.System.Data.DataColumn("Hilos Ext Esf_Def A0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Esf_Def_A0)
            Me.columnHilos_Ext_Esf_Def_A1 = New Global.System.Data.DataColumn("Hilos Ext Esf_Def A1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Esf_Def_A1)
            Me.columnHilos_Ext_Esf_Def_A2 = New Global.System.Data.DataColumn("Hilos Ext Esf_Def A2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Esf_Def_A2)
            Me.columnHilos_Ext_Esf_Def_A3 = New Global.System.Data.DataColumn("Hilos Ext Esf_Def A3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Esf_Def_A3)
            Me.columnHilos_Ext_Esf_Def_A4 = New Global.System.Data.DataColumn("Hilos Ext Esf_Def A4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Esf_Def_A4)
            Me.columnHilos_Ext_Fluencia_C0 = New Global.System.Data.DataColumn("Hilos Ext Fluencia C0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Fluencia_C0)
            Me.columnHilos_Ext_Fluencia_C1 = New Global.System.Data.DataColumn("Hilos Ext Fluencia C1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Fluencia_C1)
            Me.columnHilos_Ext_Fluencia_C2 = New Global.System.Data.DataColumn("Hilos Ext Fluencia C2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Fluencia_C2)
            Me.columnHilos_Ext_Fluencia_C3 = New Global.System.Data.DataColumn("Hilos Ext Fluencia C3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Fluencia_C3)
            Me.columnHilos_Ext_Fluencia_C4 = New Global.System.Data.DataColumn("Hilos Ext Fluencia C4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Ext_Fluencia_C4)
            Me.columnHilosInt_Ext_Diferentes = New Global.System.Data.DataColumn("HilosInt_Ext_Diferentes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilosInt_Ext_Diferentes)
            Me._columnHilos_Int_Mód_Elasticidad__daN_mm__ = New Global.System.Data.DataColumn("Hilos Int Mód Elasticidad (daN/mm²)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnHilos_Int_Mód_Elasticidad__daN_mm__.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnHilos_Int_Mód_Elasticidad__daN_mm__")
            Me._columnHilos_Int_Mód_Elasticidad__daN_mm__.ExtendedProperties.Add("Generator_UserColumnName", "Hilos Int Mód Elasticidad (daN/mm²)")
            MyBase.Columns.Add(Me._columnHilos_Int_Mód_Elasticidad__daN_mm__)
            Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_ = New Global.System.Data.DataColumn("Hilos Int Coef Dil Térmica (ºCe-1x10e-6)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_")
            Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_.ExtendedProperties.Add("Generator_UserColumnName", "Hilos Int Coef Dil Térmica (ºCe-1x10e-6)")
            MyBase.Columns.Add(Me._columnHilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_)
            Me.columnHilos_Int_Esf_Def_B0 = New Global.System.Data.DataColumn("Hilos Int Esf_Def B0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Esf_Def_B0)
            Me.columnHilos_Int_Esf_Def_B1 = New Global.System.Data.DataColumn("Hilos Int Esf_Def B1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Esf_Def_B1)
            Me.columnHilos_Int_Esf_Def_B2 = New Global.System.Data.DataColumn("Hilos Int Esf_Def B2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Esf_Def_B2)
            Me.columnHilos_Int_Esf_Def_B3 = New Global.System.Data.DataColumn("Hilos Int Esf_Def B3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Esf_Def_B3)
            Me.columnHilos_Int_Esf_Def_B4 = New Global.System.Data.DataColumn("Hilos Int Esf_Def B4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Esf_Def_B4)
            Me.columnHilos_Int_Fluencia_D0 = New Global.System.Data.DataColumn("Hilos Int Fluencia D0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Fluencia_D0)
            Me.columnHilos_Int_Fluencia_D1 = New Global.System.Data.DataColumn("Hilos Int Fluencia D1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Fluencia_D1)
            Me.columnHilos_Int_Fluencia_D2 = New Global.System.Data.DataColumn("Hilos Int Fluencia D2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Fluencia_D2)
            Me.columnHilos_Int_Fluencia_D3 = New Global.System.Data.DataColumn("Hilos Int Fluencia D3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Fluencia_D3)
            Me.columnHilos_Int_Fluencia_D4 = New Global.System.Data.DataColumn("Hilos Int Fluencia D4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHilos_Int_Fluencia_D4)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnNombre.MaxLength = 100
            Me.columnTipo.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewConductores_NLRow() As Conductores_NLRow
            Return CType(Me.NewRow,Conductores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Conductores_NLRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Conductores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Conductores_NLRowChangedEvent) Is Nothing) Then
                RaiseEvent Conductores_NLRowChanged(Me, New Conductores_NLRowChangeEvent(CType(e.Row,Conductores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Conductores_NLRowChangingEvent) Is Nothing) Then
                RaiseEvent Conductores_NLRowChanging(Me, New Conductores_NLRowChangeEvent(CType(e.Row,Conductores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Conductores_NLRowDeletedEvent) Is Nothing) Then
                RaiseEvent Conductores_NLRowDeleted(Me, New Conductores_NLRowChangeEvent(CType(e.Row,Conductores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Conductores_NLRowDeletingEvent) Is Nothing) Then
                RaiseEvent Conductores_NLRowDeleting(Me, New Conductores_NLRowChangeEvent(CType(e.Row,Conductores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveConductores_NLRow(ByVal row As Conductores_NLRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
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
            attribute2.FixedValue = "Conductores_NLDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Aisladores_NLDataTable
        Inherits Global.System.Data.TypedTableBase(Of Aisladores_NLRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDenominación As Global.System.Data.DataColumn
        
        Private _columnLongitud__m_ As Global.System.Data.DataColumn
        
        Private _columnSuperficie_expuesta__m__ As Global.System.Data.DataColumn
        
        Private _columnPeso__kg_ As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Aisladores_NL"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DenominaciónColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenominación
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Longitud__m_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnLongitud__m_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Superficie_expuesta__m__Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnSuperficie_expuesta__m__
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property _Peso__kg_Column() As Global.System.Data.DataColumn
            Get
                Return Me._columnPeso__kg_
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Aisladores_NLRow
            Get
                Return CType(Me.Rows(index),Aisladores_NLRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Aisladores_NLRowChanging As Aisladores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Aisladores_NLRowChanged As Aisladores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Aisladores_NLRowDeleting As Aisladores_NLRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Aisladores_NLRowDeleted As Aisladores_NLRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddAisladores_NLRow(ByVal row As Aisladores_NLRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddAisladores_NLRow(ByVal Denominación As String, ByVal _Longitud__m_ As Double, ByVal _Superficie_expuesta__m__ As Double, ByVal _Peso__kg_ As Double) As Aisladores_NLRow
            Dim rowAisladores_NLRow As Aisladores_NLRow = CType(Me.NewRow,Aisladores_NLRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Denominación, _Longitud__m_, _Superficie_expuesta__m__, _Peso__kg_}
            rowAisladores_NLRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAisladores_NLRow)
            Return rowAisladores_NLRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As Aisladores_NLRow
            Return CType(Me.Rows.Find(New Object() {ID}),Aisladores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Aisladores_NLDataTable = CType(MyBase.Clone,Aisladores_NLDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Aisladores_NLDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDenominación = MyBase.Columns("Denominación")
            Me._columnLongitud__m_ = MyBase.Columns("Longitud (m)")
            Me._columnSuperficie_expuesta__m__ = MyBase.Columns("Superficie expuesta (m²)")
            Me._columnPeso__kg_ = MyBase.Columns("Peso (kg)")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDenominación = New Global.System.Data.DataColumn("Denominación", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDenominación)
            Me._columnLongitud__m_ = New Global.System.Data.DataColumn("Longitud (m)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnLongitud__m_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnLongitud__m_")
            Me._columnLongitud__m_.ExtendedProperties.Add("Generator_UserColumnName", "Longitud (m)")
            MyBase.Columns.Add(Me._columnLongitud__m_)
            Me._columnSuperficie_expuesta__m__ = New Global.System.Data.DataColumn("Superficie expuesta (m²)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnSuperficie_expuesta__m__.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnSuperficie_expuesta__m__")
            Me._columnSuperficie_expuesta__m__.ExtendedProperties.Add("Generator_UserColumnName", "Superficie expuesta (m²)")
            MyBase.Columns.Add(Me._columnSuperficie_expuesta__m__)
            Me._columnPeso__kg_ = New Global.System.Data.DataColumn("Peso (kg)", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            Me._columnPeso__kg_.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "_columnPeso__kg_")
            Me._columnPeso__kg_.ExtendedProperties.Add("Generator_UserColumnName", "Peso (kg)")
            MyBase.Columns.Add(Me._columnPeso__kg_)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnDenominación.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAisladores_NLRow() As Aisladores_NLRow
            Return CType(Me.NewRow,Aisladores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Aisladores_NLRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Aisladores_NLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Aisladores_NLRowChangedEvent) Is Nothing) Then
                RaiseEvent Aisladores_NLRowChanged(Me, New Aisladores_NLRowChangeEvent(CType(e.Row,Aisladores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Aisladores_NLRowChangingEvent) Is Nothing) Then
                RaiseEvent Aisladores_NLRowChanging(Me, New Aisladores_NLRowChangeEvent(CType(e.Row,Aisladores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Aisladores_NLRowDeletedEvent) Is Nothing) Then
                RaiseEvent Aisladores_NLRowDeleted(Me, New Aisladores_NLRowChangeEvent(CType(e.Row,Aisladores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Aisladores_NLRowDeletingEvent) Is Nothing) Then
                RaiseEvent Aisladores_NLRowDeleting(Me, New Aisladores_NLRowChangeEvent(CType(e.Row,Aisladores_NLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAisladores_NLRow(ByVal row As Aisladores_NLRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DBMS_Evravel_NL_DataSet = New DBMS_Evravel_NL_DataSet()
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
            attribute2.FixedValue = "Aisladores_NLDataTable"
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
    Public Class Conductores_NLRow
        Inherits Global.System.Data.DataRow
        
        Private tableConductores_NL As Conductores_NLDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConductores_NL = CType(Me.Table,Conductores_NLDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableConductores_NL.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableConductores_NL.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Nombre() As String
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.NombreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Nombre' de la tabla 'Conductores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.NombreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Tipo' de la tabla 'Conductores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Sección__mm__() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Sección__mm__Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Sección (mm²)' de la tabla 'Conductores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Sección__mm__Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Diámetro_exterior__mm_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Diámetro_exterior__mm_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Diámetro exterior (mm)' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Diámetro_exterior__mm_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Peso_unitario__kg_m_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Peso_unitario__kg_m_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Peso unitario (kg/m)' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Peso_unitario__kg_m_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Carga_de_rotura__daN_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Carga_de_rotura__daN_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Carga de rotura (daN)' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Carga_de_rotura__daN_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Referencia_temperatura__º_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Referencia_temperatura__º_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Referencia temperatura (º)' de la tabla 'Conductores_NL' e"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Referencia_temperatura__º_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Hilo_Ext_Mód_Elasticidad__daN_mm__() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Hilo_Ext_Mód_Elasticidad__daN_mm__Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilo Ext Mód Elasticidad (daN/mm²)' de la tabla 'Conductores"& _ 
                            "_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Hilo_Ext_Mód_Elasticidad__daN_mm__Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilo Ext Coef Dil Térmica (ºCe-1x10e-6)' de la tabla 'Conducto"& _ 
                            "res_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Esf_Def_A0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Esf_Def A0' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Esf_Def_A1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Esf_Def A1' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Esf_Def_A2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Esf_Def A2' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Esf_Def_A3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Esf_Def A3' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Esf_Def_A4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Esf_Def A4' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Fluencia_C0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Fluencia C0' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Fluencia_C1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Fluencia C1' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Fluencia_C2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Fluencia C2' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Fluencia_C3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Fluencia C3' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Ext_Fluencia_C4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Ext Fluencia C4' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HilosInt_Ext_Diferentes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.HilosInt_Ext_DiferentesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'HilosInt_Ext_Diferentes' de la tabla 'Conductores_NL' es DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.HilosInt_Ext_DiferentesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Hilos_Int_Mód_Elasticidad__daN_mm__() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Hilos_Int_Mód_Elasticidad__daN_mm__Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Mód Elasticidad (daN/mm²)' de la tabla 'Conductores"& _ 
                            "_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Hilos_Int_Mód_Elasticidad__daN_mm__Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL._Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Coef Dil Térmica (ºCe-1x10e-6)' de la tabla 'Conduct"& _ 
                            "ores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL._Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Esf_Def_B0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Esf_Def B0' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Esf_Def_B1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Esf_Def B1' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Esf_Def_B2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Esf_Def B2' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Esf_Def_B3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Esf_Def B3' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Esf_Def_B4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Esf_Def B4' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Fluencia_D0() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D0Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Fluencia D0' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Fluencia_D1() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Fluencia D1' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Fluencia_D2() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Fluencia D2' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Fluencia_D3() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D3Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Fluencia D3' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Hilos_Int_Fluencia_D4() As Double
            Get
                Try 
                    Return CType(Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D4Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Hilos Int Fluencia D4' de la tabla 'Conductores_NL' es DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNombreNull() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.NombreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNombreNull()
            Me(Me.tableConductores_NL.NombreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.TipoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTipoNull()
            Me(Me.tableConductores_NL.TipoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Sección__mm__Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Sección__mm__Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Sección__mm__Null()
            Me(Me.tableConductores_NL._Sección__mm__Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Diámetro_exterior__mm_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Diámetro_exterior__mm_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Diámetro_exterior__mm_Null()
            Me(Me.tableConductores_NL._Diámetro_exterior__mm_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Peso_unitario__kg_m_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Peso_unitario__kg_m_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Peso_unitario__kg_m_Null()
            Me(Me.tableConductores_NL._Peso_unitario__kg_m_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Carga_de_rotura__daN_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Carga_de_rotura__daN_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Carga_de_rotura__daN_Null()
            Me(Me.tableConductores_NL._Carga_de_rotura__daN_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Referencia_temperatura__º_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Referencia_temperatura__º_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Referencia_temperatura__º_Null()
            Me(Me.tableConductores_NL._Referencia_temperatura__º_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Hilo_Ext_Mód_Elasticidad__daN_mm__Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Hilo_Ext_Mód_Elasticidad__daN_mm__Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Hilo_Ext_Mód_Elasticidad__daN_mm__Null()
            Me(Me.tableConductores_NL._Hilo_Ext_Mód_Elasticidad__daN_mm__Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Null()
            Me(Me.tableConductores_NL._Hilo_Ext_Coef_Dil_Térmica__ºCe_1x10e_6_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Esf_Def_A0Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Esf_Def_A0Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Esf_Def_A1Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Esf_Def_A1Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Esf_Def_A2Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Esf_Def_A2Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Esf_Def_A3Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Esf_Def_A3Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Esf_Def_A4Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Esf_Def_A4Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Esf_Def_A4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Fluencia_C0Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Fluencia_C0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Fluencia_C0Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Fluencia_C1Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Fluencia_C1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Fluencia_C1Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Fluencia_C2Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Fluencia_C2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Fluencia_C2Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Fluencia_C3Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Fluencia_C3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Fluencia_C3Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Ext_Fluencia_C4Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Ext_Fluencia_C4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Ext_Fluencia_C4Null()
            Me(Me.tableConductores_NL.Hilos_Ext_Fluencia_C4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilosInt_Ext_DiferentesNull() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.HilosInt_Ext_DiferentesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilosInt_Ext_DiferentesNull()
            Me(Me.tableConductores_NL.HilosInt_Ext_DiferentesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Hilos_Int_Mód_Elasticidad__daN_mm__Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Hilos_Int_Mód_Elasticidad__daN_mm__Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Hilos_Int_Mód_Elasticidad__daN_mm__Null()
            Me(Me.tableConductores_NL._Hilos_Int_Mód_Elasticidad__daN_mm__Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL._Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Null()
            Me(Me.tableConductores_NL._Hilos_Int_Coef_Dil_Térmica__ºCe_1x10e_6_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Esf_Def_B0Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Esf_Def_B0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Esf_Def_B0Null()
            Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Esf_Def_B1Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Esf_Def_B1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Esf_Def_B1Null()
            Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Esf_Def_B2Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Esf_Def_B2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Esf_Def_B2Null()
            Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Esf_Def_B3Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Esf_Def_B3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Esf_Def_B3Null()
            Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Esf_Def_B4Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Esf_Def_B4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Esf_Def_B4Null()
            Me(Me.tableConductores_NL.Hilos_Int_Esf_Def_B4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Fluencia_D0Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Fluencia_D0Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Fluencia_D0Null()
            Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D0Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Fluencia_D1Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Fluencia_D1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Fluencia_D1Null()
            Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Fluencia_D2Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Fluencia_D2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Fluencia_D2Null()
            Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Fluencia_D3Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Fluencia_D3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Fluencia_D3Null()
            Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHilos_Int_Fluencia_D4Null() As Boolean
            Return Me.IsNull(Me.tableConductores_NL.Hilos_Int_Fluencia_D4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHilos_Int_Fluencia_D4Null()
            Me(Me.tableConductores_NL.Hilos_Int_Fluencia_D4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Aisladores_NLRow
        Inherits Global.System.Data.DataRow
        
        Private tableAisladores_NL As Aisladores_NLDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAisladores_NL = CType(Me.Table,Aisladores_NLDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableAisladores_NL.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableAisladores_NL.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Denominación() As String
            Get
                Try 
                    Return CType(Me(Me.tableAisladores_NL.DenominaciónColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Denominación' de la tabla 'Aisladores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAisladores_NL.DenominaciónColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Longitud__m_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAisladores_NL._Longitud__m_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Longitud (m)' de la tabla 'Aisladores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAisladores_NL._Longitud__m_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Superficie_expuesta__m__() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAisladores_NL._Superficie_expuesta__m__Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Superficie expuesta (m²)' de la tabla 'Aisladores_NL' es DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAisladores_NL._Superficie_expuesta__m__Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property _Peso__kg_() As Double
            Get
                Try 
                    Return CType(Me(Me.tableAisladores_NL._Peso__kg_Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("El valor de la columna 'Peso (kg)' de la tabla 'Aisladores_NL' es DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAisladores_NL._Peso__kg_Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDenominaciónNull() As Boolean
            Return Me.IsNull(Me.tableAisladores_NL.DenominaciónColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDenominaciónNull()
            Me(Me.tableAisladores_NL.DenominaciónColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Longitud__m_Null() As Boolean
            Return Me.IsNull(Me.tableAisladores_NL._Longitud__m_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Longitud__m_Null()
            Me(Me.tableAisladores_NL._Longitud__m_Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Superficie_expuesta__m__Null() As Boolean
            Return Me.IsNull(Me.tableAisladores_NL._Superficie_expuesta__m__Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Superficie_expuesta__m__Null()
            Me(Me.tableAisladores_NL._Superficie_expuesta__m__Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Is_Peso__kg_Null() As Boolean
            Return Me.IsNull(Me.tableAisladores_NL._Peso__kg_Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Set_Peso__kg_Null()
            Me(Me.tableAisladores_NL._Peso__kg_Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Conductores_NLRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Conductores_NLRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Conductores_NLRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Conductores_NLRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Aisladores_NLRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Aisladores_NLRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Aisladores_NLRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Aisladores_NLRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
