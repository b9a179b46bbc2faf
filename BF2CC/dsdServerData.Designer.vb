'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsdServerData"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class dsdServerData
    Inherits Global.System.Data.DataSet
    
    Private tablePlayerList As PlayerListDataTable
    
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
            Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            schemaReader.XmlResolver = Nothing
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("PlayerList")) Is Nothing) Then
                MyBase.Tables.Add(New PlayerListDataTable(ds.Tables("PlayerList")))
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
            Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
            schemaReader.XmlResolver = Nothing
            Me.ReadXmlSchema(schemaReader)
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PlayerList() As PlayerListDataTable
        Get
            Return Me.tablePlayerList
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
        Dim cln As dsdServerData = CType(MyBase.Clone,dsdServerData)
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
            If (Not (ds.Tables("PlayerList")) Is Nothing) Then
                MyBase.Tables.Add(New PlayerListDataTable(ds.Tables("PlayerList")))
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
        Me.tablePlayerList = CType(MyBase.Tables("PlayerList"),PlayerListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePlayerList) Is Nothing) Then
                Me.tablePlayerList.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsdServerData"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsdServerData.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePlayerList = New PlayerListDataTable()
        MyBase.Tables.Add(Me.tablePlayerList)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePlayerList() As Boolean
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
        Dim ds As dsdServerData = New dsdServerData()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub PlayerListRowChangeEventHandler(ByVal sender As Object, ByVal e As PlayerListRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class PlayerListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnPlayerID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnTeam As Global.System.Data.DataColumn
        
        Private columnIsConnected As Global.System.Data.DataColumn
        
        Private columnIsValid As Global.System.Data.DataColumn
        
        Private columnIsRemote As Global.System.Data.DataColumn
        
        Private columnIsAIPlayer As Global.System.Data.DataColumn
        
        Private columnIsAlive As Global.System.Data.DataColumn
        
        Private columnIsManDown As Global.System.Data.DataColumn
        
        Private columnProfileID As Global.System.Data.DataColumn
        
        Private columnIsFlagHolder As Global.System.Data.DataColumn
        
        Private columnIsSuicide As Global.System.Data.DataColumn
        
        Private columnTimeToSpawn As Global.System.Data.DataColumn
        
        Private columnSquadID As Global.System.Data.DataColumn
        
        Private columnIsSquadLeader As Global.System.Data.DataColumn
        
        Private columnIsCommander As Global.System.Data.DataColumn
        
        Private columnSpawnGroup As Global.System.Data.DataColumn
        
        Private columnIPAddress As Global.System.Data.DataColumn
        
        Private columnPing As Global.System.Data.DataColumn
        
        Private columnKills As Global.System.Data.DataColumn
        
        Private columnDeaths As Global.System.Data.DataColumn
        
        Private columnScore As Global.System.Data.DataColumn
        
        Private columnTKs As Global.System.Data.DataColumn
        
        Private columnDamageAssists As Global.System.Data.DataColumn
        
        Private columnPassengerAssists As Global.System.Data.DataColumn
        
        Private columnTargetAssists As Global.System.Data.DataColumn
        
        Private columnRevives As Global.System.Data.DataColumn
        
        Private columnTeamDamages As Global.System.Data.DataColumn
        
        Private columnTeamVehicleDamages As Global.System.Data.DataColumn
        
        Private columncpCaptures As Global.System.Data.DataColumn
        
        Private columncpDefends As Global.System.Data.DataColumn
        
        Private columncpAssists As Global.System.Data.DataColumn
        
        Private columncpNeutralizes As Global.System.Data.DataColumn
        
        Private columncpNeutralizeAssists As Global.System.Data.DataColumn
        
        Private columnSuicides As Global.System.Data.DataColumn
        
        Private columnVehicleType As Global.System.Data.DataColumn
        
        Private columnKit As Global.System.Data.DataColumn
        
        Private columnConnectedAt As Global.System.Data.DataColumn
        
        Private columnVehicleName As Global.System.Data.DataColumn
        
        Private columnPlayerRank As Global.System.Data.DataColumn
        
        Private columnMapPosition As Global.System.Data.DataColumn
        
        Private columnIdleTime As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "PlayerList"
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
        Public ReadOnly Property PlayerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeam
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsConnectedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsConnected
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsValidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsValid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsRemoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsRemote
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsAIPlayerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAIPlayer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsAliveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAlive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsManDownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsManDown
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProfileIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProfileID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsFlagHolderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsFlagHolder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSuicideColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSuicide
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeToSpawnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTimeToSpawn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SquadIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSquadID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsSquadLeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSquadLeader
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsCommanderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsCommander
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SpawnGroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpawnGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IPAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIPAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPing
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KillsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKills
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DeathsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDeaths
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TKsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTKs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DamageAssistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDamageAssists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PassengerAssistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassengerAssists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TargetAssistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTargetAssists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RevivesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevives
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamDamagesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeamDamages
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TeamVehicleDamagesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTeamVehicleDamages
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cpCapturesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncpCaptures
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cpDefendsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncpDefends
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cpAssistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncpAssists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cpNeutralizesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncpNeutralizes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property cpNeutralizeAssistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncpNeutralizeAssists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuicidesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuicides
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VehicleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property KitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ConnectedAtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConnectedAt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VehicleNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVehicleName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlayerRankColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlayerRank
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MapPositionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMapPosition
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IdleTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdleTime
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PlayerListRow
            Get
                Return CType(Me.Rows(index),PlayerListRow)
            End Get
        End Property
        
        Public Event PlayerListRowChanging As PlayerListRowChangeEventHandler
        
        Public Event PlayerListRowChanged As PlayerListRowChangeEventHandler
        
        Public Event PlayerListRowDeleting As PlayerListRowChangeEventHandler
        
        Public Event PlayerListRowDeleted As PlayerListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPlayerListRow(ByVal row As PlayerListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPlayerListRow( _
                    ByVal PlayerID As Integer,  _
                    ByVal Name As String,  _
                    ByVal Team As Integer,  _
                    ByVal IsConnected As Boolean,  _
                    ByVal IsValid As Boolean,  _
                    ByVal IsRemote As Boolean,  _
                    ByVal IsAIPlayer As Boolean,  _
                    ByVal IsAlive As Boolean,  _
                    ByVal IsManDown As Boolean,  _
                    ByVal ProfileID As Integer,  _
                    ByVal IsFlagHolder As Boolean,  _
                    ByVal IsSuicide As Boolean,  _
                    ByVal TimeToSpawn As Double,  _
                    ByVal SquadID As Integer,  _
                    ByVal IsSquadLeader As Boolean,  _
                    ByVal IsCommander As Boolean,  _
                    ByVal SpawnGroup As Integer,  _
                    ByVal IPAddress As String,  _
                    ByVal Ping As Integer,  _
                    ByVal Kills As Integer,  _
                    ByVal Deaths As Integer,  _
                    ByVal Score As Integer,  _
                    ByVal TKs As Integer,  _
                    ByVal DamageAssists As Integer,  _
                    ByVal PassengerAssists As Integer,  _
                    ByVal TargetAssists As Integer,  _
                    ByVal Revives As Integer,  _
                    ByVal TeamDamages As Integer,  _
                    ByVal TeamVehicleDamages As Integer,  _
                    ByVal cpCaptures As Integer,  _
                    ByVal cpDefends As Integer,  _
                    ByVal cpAssists As Integer,  _
                    ByVal cpNeutralizes As Integer,  _
                    ByVal cpNeutralizeAssists As Integer,  _
                    ByVal Suicides As Integer,  _
                    ByVal VehicleType As String,  _
                    ByVal Kit As String,  _
                    ByVal ConnectedAt As Double,  _
                    ByVal VehicleName As String,  _
                    ByVal PlayerRank As String,  _
                    ByVal MapPosition As String,  _
                    ByVal IdleTime As Integer) As PlayerListRow
            Dim rowPlayerListRow As PlayerListRow = CType(Me.NewRow,PlayerListRow)
            Dim columnValuesArray() As Object = New Object() {PlayerID, Name, Team, IsConnected, IsValid, IsRemote, IsAIPlayer, IsAlive, IsManDown, ProfileID, IsFlagHolder, IsSuicide, TimeToSpawn, SquadID, IsSquadLeader, IsCommander, SpawnGroup, IPAddress, Ping, Kills, Deaths, Score, TKs, DamageAssists, PassengerAssists, TargetAssists, Revives, TeamDamages, TeamVehicleDamages, cpCaptures, cpDefends, cpAssists, cpNeutralizes, cpNeutralizeAssists, Suicides, VehicleType, Kit, ConnectedAt, VehicleName, PlayerRank, MapPosition, IdleTime}
            rowPlayerListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPlayerListRow)
            Return rowPlayerListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPlayerID(ByVal PlayerID As Integer) As PlayerListRow
            Return CType(Me.Rows.Find(New Object() {PlayerID}),PlayerListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PlayerListDataTable = CType(MyBase.Clone,PlayerListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PlayerListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPlayerID = MyBase.Columns("PlayerID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnTeam = MyBase.Columns("Team")
            Me.columnIsConnected = MyBase.Columns("IsConnected")
            Me.columnIsValid = MyBase.Columns("IsValid")
            Me.columnIsRemote = MyBase.Columns("IsRemote")
            Me.columnIsAIPlayer = MyBase.Columns("IsAIPlayer")
            Me.columnIsAlive = MyBase.Columns("IsAlive")
            Me.columnIsManDown = MyBase.Columns("IsManDown")
            Me.columnProfileID = MyBase.Columns("ProfileID")
            Me.columnIsFlagHolder = MyBase.Columns("IsFlagHolder")
            Me.columnIsSuicide = MyBase.Columns("IsSuicide")
            Me.columnTimeToSpawn = MyBase.Columns("TimeToSpawn")
            Me.columnSquadID = MyBase.Columns("SquadID")
            Me.columnIsSquadLeader = MyBase.Columns("IsSquadLeader")
            Me.columnIsCommander = MyBase.Columns("IsCommander")
            Me.columnSpawnGroup = MyBase.Columns("SpawnGroup")
            Me.columnIPAddress = MyBase.Columns("IPAddress")
            Me.columnPing = MyBase.Columns("Ping")
            Me.columnKills = MyBase.Columns("Kills")
            Me.columnDeaths = MyBase.Columns("Deaths")
            Me.columnScore = MyBase.Columns("Score")
            Me.columnTKs = MyBase.Columns("TKs")
            Me.columnDamageAssists = MyBase.Columns("DamageAssists")
            Me.columnPassengerAssists = MyBase.Columns("PassengerAssists")
            Me.columnTargetAssists = MyBase.Columns("TargetAssists")
            Me.columnRevives = MyBase.Columns("Revives")
            Me.columnTeamDamages = MyBase.Columns("TeamDamages")
            Me.columnTeamVehicleDamages = MyBase.Columns("TeamVehicleDamages")
            Me.columncpCaptures = MyBase.Columns("cpCaptures")
            Me.columncpDefends = MyBase.Columns("cpDefends")
            Me.columncpAssists = MyBase.Columns("cpAssists")
            Me.columncpNeutralizes = MyBase.Columns("cpNeutralizes")
            Me.columncpNeutralizeAssists = MyBase.Columns("cpNeutralizeAssists")
            Me.columnSuicides = MyBase.Columns("Suicides")
            Me.columnVehicleType = MyBase.Columns("VehicleType")
            Me.columnKit = MyBase.Columns("Kit")
            Me.columnConnectedAt = MyBase.Columns("ConnectedAt")
            Me.columnVehicleName = MyBase.Columns("VehicleName")
            Me.columnPlayerRank = MyBase.Columns("PlayerRank")
            Me.columnMapPosition = MyBase.Columns("MapPosition")
            Me.columnIdleTime = MyBase.Columns("IdleTime")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnPlayerID = New Global.System.Data.DataColumn("PlayerID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayerID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnTeam = New Global.System.Data.DataColumn("Team", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeam)
            Me.columnIsConnected = New Global.System.Data.DataColumn("IsConnected", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsConnected)
            Me.columnIsValid = New Global.System.Data.DataColumn("IsValid", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsValid)
            Me.columnIsRemote = New Global.System.Data.DataColumn("IsRemote", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsRemote)
            Me.columnIsAIPlayer = New Global.System.Data.DataColumn("IsAIPlayer", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAIPlayer)
            Me.columnIsAlive = New Global.System.Data.DataColumn("IsAlive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAlive)
            Me.columnIsManDown = New Global.System.Data.DataColumn("IsManDown", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsManDown)
            Me.columnProfileID = New Global.System.Data.DataColumn("ProfileID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfileID)
            Me.columnIsFlagHolder = New Global.System.Data.DataColumn("IsFlagHolder", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsFlagHolder)
            Me.columnIsSuicide = New Global.System.Data.DataColumn("IsSuicide", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSuicide)
            Me.columnTimeToSpawn = New Global.System.Data.DataColumn("TimeToSpawn", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTimeToSpawn)
            Me.columnSquadID = New Global.System.Data.DataColumn("SquadID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSquadID)
            Me.columnIsSquadLeader = New Global.System.Data.DataColumn("IsSquadLeader", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSquadLeader)
            Me.columnIsCommander = New Global.System.Data.DataColumn("IsCommander", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsCommander)
            Me.columnSpawnGroup = New Global.System.Data.DataColumn("SpawnGroup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpawnGroup)
            Me.columnIPAddress = New Global.System.Data.DataColumn("IPAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIPAddress)
            Me.columnPing = New Global.System.Data.DataColumn("Ping", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPing)
            Me.columnKills = New Global.System.Data.DataColumn("Kills", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKills)
            Me.columnDeaths = New Global.System.Data.DataColumn("Deaths", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeaths)
            Me.columnScore = New Global.System.Data.DataColumn("Score", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScore)
            Me.columnTKs = New Global.System.Data.DataColumn("TKs", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTKs)
            Me.columnDamageAssists = New Global.System.Data.DataColumn("DamageAssists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDamageAssists)
            Me.columnPassengerAssists = New Global.System.Data.DataColumn("PassengerAssists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassengerAssists)
            Me.columnTargetAssists = New Global.System.Data.DataColumn("TargetAssists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTargetAssists)
            Me.columnRevives = New Global.System.Data.DataColumn("Revives", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevives)
            Me.columnTeamDamages = New Global.System.Data.DataColumn("TeamDamages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeamDamages)
            Me.columnTeamVehicleDamages = New Global.System.Data.DataColumn("TeamVehicleDamages", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeamVehicleDamages)
            Me.columncpCaptures = New Global.System.Data.DataColumn("cpCaptures", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncpCaptures)
            Me.columncpDefends = New Global.System.Data.DataColumn("cpDefends", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncpDefends)
            Me.columncpAssists = New Global.System.Data.DataColumn("cpAssists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncpAssists)
            Me.columncpNeutralizes = New Global.System.Data.DataColumn("cpNeutralizes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncpNeutralizes)
            Me.columncpNeutralizeAssists = New Global.System.Data.DataColumn("cpNeutralizeAssists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncpNeutralizeAssists)
            Me.columnSuicides = New Global.System.Data.DataColumn("Suicides", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuicides)
            Me.columnVehicleType = New Global.System.Data.DataColumn("VehicleType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleType)
            Me.columnKit = New Global.System.Data.DataColumn("Kit", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKit)
            Me.columnConnectedAt = New Global.System.Data.DataColumn("ConnectedAt", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConnectedAt)
            Me.columnVehicleName = New Global.System.Data.DataColumn("VehicleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicleName)
            Me.columnPlayerRank = New Global.System.Data.DataColumn("PlayerRank", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlayerRank)
            Me.columnMapPosition = New Global.System.Data.DataColumn("MapPosition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMapPosition)
            Me.columnIdleTime = New Global.System.Data.DataColumn("IdleTime", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdleTime)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsdServerDataKey7", New Global.System.Data.DataColumn() {Me.columnPlayerID}, true))
            Me.columnPlayerID.AllowDBNull = false
            Me.columnPlayerID.Unique = true
            Me.columnTargetAssists.AllowDBNull = false
            Me.columnPlayerRank.AllowDBNull = false
            Me.columnIdleTime.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPlayerListRow() As PlayerListRow
            Return CType(Me.NewRow,PlayerListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PlayerListRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PlayerListRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PlayerListRowChangedEvent) Is Nothing) Then
                RaiseEvent PlayerListRowChanged(Me, New PlayerListRowChangeEvent(CType(e.Row,PlayerListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PlayerListRowChangingEvent) Is Nothing) Then
                RaiseEvent PlayerListRowChanging(Me, New PlayerListRowChangeEvent(CType(e.Row,PlayerListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PlayerListRowDeletedEvent) Is Nothing) Then
                RaiseEvent PlayerListRowDeleted(Me, New PlayerListRowChangeEvent(CType(e.Row,PlayerListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.PlayerListRowDeletingEvent) Is Nothing) Then
                RaiseEvent PlayerListRowDeleting(Me, New PlayerListRowChangeEvent(CType(e.Row,PlayerListRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePlayerListRow(ByVal row As PlayerListRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsdServerData = New dsdServerData()
            xs.Add(ds.GetSchemaSerializable)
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
            attribute2.FixedValue = "PlayerListDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PlayerListRow
        Inherits Global.System.Data.DataRow
        
        Private tablePlayerList As PlayerListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePlayerList = CType(Me.Table,PlayerListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerID() As Integer
            Get
                Return CType(Me(Me.tablePlayerList.PlayerIDColumn),Integer)
            End Get
            Set
                Me(Me.tablePlayerList.PlayerIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Team() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.TeamColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Team' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.TeamColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsConnected() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsConnectedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsConnected' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsConnectedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsValid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsValidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsValid' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsValidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsRemote() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsRemoteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsRemote' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsRemoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsAIPlayer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsAIPlayerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsAIPlayer' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsAIPlayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsAlive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsAliveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsAlive' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsAliveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsManDown() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsManDownColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsManDown' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsManDownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsFlagHolder() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsFlagHolderColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsFlagHolder' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsFlagHolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSuicide() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsSuicideColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsSuicide' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsSuicideColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TimeToSpawn() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.TimeToSpawnColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeToSpawn' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.TimeToSpawnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SquadID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.SquadIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SquadID' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.SquadIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsSquadLeader() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsSquadLeaderColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsSquadLeader' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsSquadLeaderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsCommander() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IsCommanderColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsCommander' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IsCommanderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SpawnGroup() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.SpawnGroupColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpawnGroup' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.SpawnGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IPAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.IPAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IPAddress' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.IPAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ping() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.PingColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ping' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.PingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kills() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.KillsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kills' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.KillsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Deaths() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.DeathsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Deaths' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.DeathsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Score() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.ScoreColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Score' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.ScoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TKs() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.TKsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TKs' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.TKsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DamageAssists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.DamageAssistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DamageAssists' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.DamageAssistsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PassengerAssists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.PassengerAssistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PassengerAssists' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.PassengerAssistsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TargetAssists() As Integer
            Get
                Return CType(Me(Me.tablePlayerList.TargetAssistsColumn),Integer)
            End Get
            Set
                Me(Me.tablePlayerList.TargetAssistsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Revives() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.RevivesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Revives' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.RevivesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamDamages() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.TeamDamagesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamDamages' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.TeamDamagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeamVehicleDamages() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.TeamVehicleDamagesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeamVehicleDamages' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.TeamVehicleDamagesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cpCaptures() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.cpCapturesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cpCaptures' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.cpCapturesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cpDefends() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.cpDefendsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cpDefends' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.cpDefendsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cpAssists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.cpAssistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cpAssists' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.cpAssistsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cpNeutralizes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.cpNeutralizesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cpNeutralizes' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.cpNeutralizesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cpNeutralizeAssists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.cpNeutralizeAssistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cpNeutralizeAssists' in table 'PlayerList' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.cpNeutralizeAssistsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Suicides() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.SuicidesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suicides' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.SuicidesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VehicleType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.VehicleTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VehicleType' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.VehicleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Kit() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.KitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Kit' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.KitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ConnectedAt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.ConnectedAtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConnectedAt' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.ConnectedAtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VehicleName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.VehicleNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VehicleName' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.VehicleNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlayerRank() As String
            Get
                Return CType(Me(Me.tablePlayerList.PlayerRankColumn),String)
            End Get
            Set
                Me(Me.tablePlayerList.PlayerRankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MapPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlayerList.MapPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MapPosition' in table 'PlayerList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlayerList.MapPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IdleTime() As Integer
            Get
                Return CType(Me(Me.tablePlayerList.IdleTimeColumn),Integer)
            End Get
            Set
                Me(Me.tablePlayerList.IdleTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablePlayerList.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.TeamColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamNull()
            Me(Me.tablePlayerList.TeamColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsConnectedNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsConnectedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsConnectedNull()
            Me(Me.tablePlayerList.IsConnectedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsValidNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsValidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsValidNull()
            Me(Me.tablePlayerList.IsValidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsRemoteNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsRemoteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsRemoteNull()
            Me(Me.tablePlayerList.IsRemoteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsAIPlayerNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsAIPlayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsAIPlayerNull()
            Me(Me.tablePlayerList.IsAIPlayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsAliveNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsAliveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsAliveNull()
            Me(Me.tablePlayerList.IsAliveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsManDownNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsManDownColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsManDownNull()
            Me(Me.tablePlayerList.IsManDownColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.ProfileIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfileIDNull()
            Me(Me.tablePlayerList.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsFlagHolderNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsFlagHolderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsFlagHolderNull()
            Me(Me.tablePlayerList.IsFlagHolderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsSuicideNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsSuicideColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsSuicideNull()
            Me(Me.tablePlayerList.IsSuicideColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeToSpawnNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.TimeToSpawnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeToSpawnNull()
            Me(Me.tablePlayerList.TimeToSpawnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSquadIDNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.SquadIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSquadIDNull()
            Me(Me.tablePlayerList.SquadIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsSquadLeaderNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsSquadLeaderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsSquadLeaderNull()
            Me(Me.tablePlayerList.IsSquadLeaderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsCommanderNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IsCommanderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsCommanderNull()
            Me(Me.tablePlayerList.IsCommanderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSpawnGroupNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.SpawnGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSpawnGroupNull()
            Me(Me.tablePlayerList.SpawnGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIPAddressNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.IPAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIPAddressNull()
            Me(Me.tablePlayerList.IPAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPingNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.PingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPingNull()
            Me(Me.tablePlayerList.PingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKillsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.KillsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKillsNull()
            Me(Me.tablePlayerList.KillsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDeathsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.DeathsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDeathsNull()
            Me(Me.tablePlayerList.DeathsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScoreNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.ScoreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScoreNull()
            Me(Me.tablePlayerList.ScoreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTKsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.TKsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTKsNull()
            Me(Me.tablePlayerList.TKsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDamageAssistsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.DamageAssistsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDamageAssistsNull()
            Me(Me.tablePlayerList.DamageAssistsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPassengerAssistsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.PassengerAssistsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPassengerAssistsNull()
            Me(Me.tablePlayerList.PassengerAssistsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRevivesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.RevivesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRevivesNull()
            Me(Me.tablePlayerList.RevivesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamDamagesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.TeamDamagesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamDamagesNull()
            Me(Me.tablePlayerList.TeamDamagesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeamVehicleDamagesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.TeamVehicleDamagesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeamVehicleDamagesNull()
            Me(Me.tablePlayerList.TeamVehicleDamagesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscpCapturesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.cpCapturesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcpCapturesNull()
            Me(Me.tablePlayerList.cpCapturesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscpDefendsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.cpDefendsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcpDefendsNull()
            Me(Me.tablePlayerList.cpDefendsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscpAssistsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.cpAssistsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcpAssistsNull()
            Me(Me.tablePlayerList.cpAssistsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscpNeutralizesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.cpNeutralizesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcpNeutralizesNull()
            Me(Me.tablePlayerList.cpNeutralizesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscpNeutralizeAssistsNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.cpNeutralizeAssistsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcpNeutralizeAssistsNull()
            Me(Me.tablePlayerList.cpNeutralizeAssistsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuicidesNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.SuicidesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuicidesNull()
            Me(Me.tablePlayerList.SuicidesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVehicleTypeNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.VehicleTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVehicleTypeNull()
            Me(Me.tablePlayerList.VehicleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKitNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.KitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKitNull()
            Me(Me.tablePlayerList.KitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConnectedAtNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.ConnectedAtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConnectedAtNull()
            Me(Me.tablePlayerList.ConnectedAtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVehicleNameNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.VehicleNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVehicleNameNull()
            Me(Me.tablePlayerList.VehicleNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMapPositionNull() As Boolean
            Return Me.IsNull(Me.tablePlayerList.MapPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMapPositionNull()
            Me(Me.tablePlayerList.MapPositionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PlayerListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PlayerListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PlayerListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PlayerListRow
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
