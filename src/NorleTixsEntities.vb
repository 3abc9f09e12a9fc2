Option Strict On
Option Explicit On

Imports System
Imports System.Data.Entity.Core.EntityClient
Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

#Region "Contexts"

''' <summary>
''' No Metadata Documentation available.
''' </summary>
Public Partial Class NorleTixsEntities
    Inherits ObjectContext

    #Region "Constructors"

    '''<summary>
    '''Initializes a new NorleTixsEntities object using the connection string found in the 'NorleTixsEntities' section of the application configuration file.
    '''</summary>
    Public Sub New()
        ' "name=NorleTixsEntities" looks up the connection string of that name in the
        ' application configuration file. The second argument is the default container, which
        ' lets the entity set names below be given without a container prefix.
        MyBase.New("name=NorleTixsEntities", "NorleTixsEntities")
        ' With lazy loading on, related objects are fetched on first access. This needs the
        ' context to still be open at that point.
        Me.ContextOptions.LazyLoadingEnabled = true
        ' This runs last, so the hook sees the finished options. If no other part of this
        ' partial class supplies a body, the call does nothing.
        OnContextCreated()
    End Sub

    '''<summary>
    '''Initialize a new NorleTixsEntities object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        ' connectionString may be a full entity connection string or a "name=..." reference to
        ' the configuration file.
        MyBase.New(connectionString, "NorleTixsEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated()
    End Sub

    '''<summary>
    '''Initialize a new NorleTixsEntities object.
    '''</summary>
    Public Sub New(ByVal connection As EntityConnection)
        ' All three constructors set the same container and lazy-loading option and call the
        ' hook. Keep them in step so every context behaves alike, whatever way it was built.
        MyBase.New(connection, "NorleTixsEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
        OnContextCreated()
    End Sub

    #End Region

    #Region "Partial Methods"

    Partial Private Sub OnContextCreated()
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Users() As ObjectSet(Of User)
        Get
            ' The set is created on first access and cached for the life of this context, so
            ' every read returns the same set. The string must match the entity set name in
            ' the model, or CreateObjectSet throws.
            If (Me._Users Is Nothing) Then
                Me._Users = MyBase.CreateObjectSet(Of User)("Users")
            End If
            Return Me._Users
        End Get
    End Property

    Private _Users As ObjectSet(Of User)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Setup_Location() As ObjectSet(Of Setup_Location)
        Get
            ' Same lazy creation and caching as Users. The name must match the model's entity
            ' set.
            If (Me._Setup_Location Is Nothing) Then
                Me._Setup_Location = MyBase.CreateObjectSet(Of Setup_Location)("Setup_Location")
            End If
            Return Me._Setup_Location
        End Get
    End Property

    Private _Setup_Location As ObjectSet(Of Setup_Location)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property NorleTixRegisters() As ObjectSet(Of NorleTixRegister)
        Get
            ' The set holds no rows itself. A query built on it goes to the database each time
            ' it is enumerated.
            If (Me._NorleTixRegisters Is Nothing) Then
                Me._NorleTixRegisters = MyBase.CreateObjectSet(Of NorleTixRegister)("NorleTixRegisters")
            End If
            Return Me._NorleTixRegisters
        End Get
    End Property

    Private _NorleTixRegisters As ObjectSet(Of NorleTixRegister)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property ReconsileNorleTixRegisters() As ObjectSet(Of ReconsileNorleTixRegister)
        Get
            ' Same lazy creation and caching as Users. This is a separate set from
            ' NorleTixRegisters, with its own entity type.
            If (Me._ReconsileNorleTixRegisters Is Nothing) Then
                Me._ReconsileNorleTixRegisters = MyBase.CreateObjectSet(Of ReconsileNorleTixRegister)("ReconsileNorleTixRegisters")
            End If
            Return Me._ReconsileNorleTixRegisters
        End Get
    End Property

    Private _ReconsileNorleTixRegisters As ObjectSet(Of ReconsileNorleTixRegister)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Setup_AssetCategories() As ObjectSet(Of Setup_AssetCategories)
        Get
            If (Me._Setup_AssetCategories Is Nothing) Then
                Me._Setup_AssetCategories = MyBase.CreateObjectSet(Of Setup_AssetCategories)("Setup_AssetCategories")
            End If
            Return Me._Setup_AssetCategories
        End Get
    End Property

    Private _Setup_AssetCategories As ObjectSet(Of Setup_AssetCategories)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property Bas_Status() As ObjectSet(Of Bas_Status)
        Get
            ' Same lazy creation as Users. Bas_Status is both the set name and the entity type
            ' name.
            If (Me._Bas_Status Is Nothing) Then
                Me._Bas_Status = MyBase.CreateObjectSet(Of Bas_Status)("Bas_Status")
            End If
            Return Me._Bas_Status
        End Get
    End Property

    Private _Bas_Status As ObjectSet(Of Bas_Status)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public ReadOnly Property NorleTixRegister_Pilot() As ObjectSet(Of NorleTixRegister_Pilot)
        Get
            ' Same lazy creation and caching as Users.
            If (Me._NorleTixRegister_Pilot Is Nothing) Then
                Me._NorleTixRegister_Pilot = MyBase.CreateObjectSet(Of NorleTixRegister_Pilot)("NorleTixRegister_Pilot")
            End If
            Return Me._NorleTixRegister_Pilot
        End Get
    End Property

    Private _NorleTixRegister_Pilot As ObjectSet(Of NorleTixRegister_Pilot)

    #End Region

    #Region "AddTo Methods"

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Users EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToUsers(ByVal user As User)
        ' AddObject puts the entity in the Added state, and nothing is written until
        ' SaveChanges. The set name must match the model. Adding an entity that another
        ' context already tracks throws.
        MyBase.AddObject("Users", user)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Setup_Location EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToSetup_Location(ByVal setup_Location As Setup_Location)
        MyBase.AddObject("Setup_Location", setup_Location)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the NorleTixRegisters EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToNorleTixRegisters(ByVal norleTixRegister As NorleTixRegister)
        ' Same rules as AddToUsers. Two new records with the same cID clash on the key.
        MyBase.AddObject("NorleTixRegisters", norleTixRegister)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the ReconsileNorleTixRegisters EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToReconsileNorleTixRegisters(ByVal reconsileNorleTixRegister As ReconsileNorleTixRegister)
        MyBase.AddObject("ReconsileNorleTixRegisters", reconsileNorleTixRegister)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Setup_AssetCategories EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToSetup_AssetCategories(ByVal setup_AssetCategories As Setup_AssetCategories)
        MyBase.AddObject("Setup_AssetCategories", setup_AssetCategories)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Bas_Status EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToBas_Status(ByVal bas_Status As Bas_Status)
        MyBase.AddObject("Bas_Status", bas_Status)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the NorleTixRegister_Pilot EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToNorleTixRegister_Pilot(ByVal norleTixRegister_Pilot As NorleTixRegister_Pilot)
        MyBase.AddObject("NorleTixRegister_Pilot", norleTixRegister_Pilot)
    End Sub

    #End Region

End Class

#End Region

#Region "Entities"

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="Bas_Status")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class Bas_Status
    Inherits EntityObject

    #Region "Factory Method"

    ''' <summary>
    ''' Create a new Bas_Status object.
    ''' </summary>
    ''' <param name="cID">Initial value of cID.</param>
    Public Shared Function CreateBas_Status(ByVal cID As Integer) As Bas_Status
        ' Sets only the key; StatusName and StatusColor start as Nothing.
        Dim bas_Status As New Bas_Status()
        bas_Status.cID = cID
        Return bas_Status
    End Function

    #End Region

    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property cID() As Integer
        Get
            Return Me._cID
        End Get
        Set(ByVal value As Integer)
            ' A change is reported only when the value differs. Changing the key of an entity
            ' the context already tracks throws, so set cID before adding or attaching.
            If (Me._cID <> value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property

    Private _cID As Integer

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property StatusName() As String
        Get
            Return Me._StatusName
        End Get
        Set(ByVal value As String)
            ' Unlike cID, this setter reports a change even when the new value equals the old
            ' one.
            Me.ReportPropertyChanging("StatusName")
            ' True allows Nothing, matching IsNullable:=True on the property. Passing False
            ' would make a Nothing value throw.
            Me._StatusName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("StatusName")
        End Set
    End Property

    Private _StatusName As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property StatusColor() As String
        Get
            Return Me._StatusColor
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("StatusColor")
            ' Any string, including Nothing, is accepted. No format check happens here.
            Me._StatusColor = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("StatusColor")
        End Set
    End Property

    Private _StatusColor As String

    #End Region

End Class

''' <summary>
''' No Metadata Documentation available.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="NorleTixRegister")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class NorleTixRegister
    Inherits EntityObject

    #Region "Factory Method"

    ''' <summary>
    ''' Create a new NorleTixRegister object.
    ''' </summary>
    ''' <param name="cID">Initial value of cID.</param>
    Public Shared Function CreateNorleTixRegister(ByVal cID As Decimal) As NorleTixRegister
        ' Sets only the key; every other column is nullable and starts as Nothing. The key is
        ' Decimal, unlike the Integer key of Bas_Status.
        Dim norleTixRegister As New NorleTixRegister()
        norleTixRegister.cID = cID
        Return norleTixRegister
    End Function

    #End Region

    #Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property cID() As Decimal
        Get
            Return Me._cID
        End Get
        Set(ByVal value As Decimal)
            ' Decimal comparison is by value, so 1.0 and 1.00 count as equal and raise no
            ' change.
            If (Me._cID <> value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property

    Private _cID As Decimal

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property AssetNo() As String
        Get
            Return Me._AssetNo
        End Get
        Set(ByVal value As String)
            ' AssetNo is not the key, so Nothing and duplicate values are accepted here.
            ' Identity comes from cID only.
            Me.ReportPropertyChanging("AssetNo")
            Me._AssetNo = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("AssetNo")
        End Set
    End Property

    Private _AssetNo As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property MajorCategory() As String
        Get
            Return Me._MajorCategory
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("MajorCategory")
            Me._MajorCategory = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("MajorCategory")
        End Set
    End Property

    Private _MajorCategory As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property MinorCategory() As String
        Get
            Return Me._MinorCategory
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("MinorCategory")
            Me._MinorCategory = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("MinorCategory")
        End Set
    End Property

    Private _MinorCategory As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property

    Private _Description As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property TagNumber() As String
        Get
            Return Me._TagNumber
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("TagNumber")
            Me._TagNumber = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("TagNumber")
        End Set
    End Property

    Private _TagNumber As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property SerialNumber() As String
        Get
            Return Me._SerialNumber
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("SerialNumber")
            Me._SerialNumber = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("SerialNumber")
        End Set
    End Property

    Private _SerialNumber As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property BookType() As String
        Get
            Return Me._BookType
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("BookType")
            Me._BookType = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("BookType")
        End Set
    End Property

    Private _BookType As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property

    Private _Country As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Emirates() As String
        Get
            Return Me._Emirates
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Emirates")
            Me._Emirates = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Emirates")
        End Set
    End Property

    Private _Emirates As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Area() As String
        Get
            Return Me._Area
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Area")
            Me._Area = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Area")
        End Set
    End Property

    Private _Area As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Building() As String
        Get
            Return Me._Building
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Building")
            Me._Building = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Building")
        End Set
    End Property

    Private _Building As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Floor() As String
        Get
            Return Me._Floor
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("Floor")
            Me._Floor = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Floor")
        End Set
    End Property

    Private _Floor As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property OfficeNumber() As String
        Get
            Return Me._OfficeNumber
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("OfficeNumber")
            Me._OfficeNumber = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("OfficeNumber")
        End Set
    End Property

    Private _OfficeNumber As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Status() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Status
        End Get
        Set(ByVal value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("Status")
            ' Nothing is accepted and stores no status number. The type is Integer, like
            ' Bas_Status.cID.
            Me._Status = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Status")
        End Set
    End Property

    Private _Status As Global.System.Nullable(Of Integer)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property DateReconsile() As Global.System.Nullable(Of Date)
        Get
            Return Me._DateReconsile
        End Get
        Set(ByVal value As Global.System.Nullable(Of Date))
            Me.ReportPropertyChanging("DateReconsile")
            ' Nothing stores no date. A Date value keeps its time-of-day part as well.
            Me._DateReconsile = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DateReconsile")
        End Set
    End Property

    Private _DateReconsile As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ReconsileRemarks() As String
        Get
            Return Me._ReconsileRemarks
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ReconsileRemarks")
            Me._ReconsileRemarks = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ReconsileRemarks")
        End Set
    End Property

    Private _ReconsileRemarks As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property IsInfoModified() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._IsInfoModified
        End Get
        Set(ByVal value As Global.System.Nullable(Of Boolean))
            ' This value has three states: True, False and Nothing. In a VB If, Nothing acts
            ' as False, so test HasValue where Nothing must be told apart from False.
            Me.ReportPropertyChanging("IsInfoModified")
            Me._IsInfoModified = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsInfoModified")
        End Set
    End Property

    Private _IsInfoModified As Global.System.Nullable(Of Boolean)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property NotRequired() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._NotRequired
        End Get
        Set(ByVal value As Global.System.Nullable(Of Boolean))
            Me.ReportPropertyChanging("NotRequired")
            ' Same three states and If behaviour as IsInfoModified.
            Me._NotRequired = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("NotRequired")
        End Set
    End Property

    Private _NotRequired As Global.System.Nullable(Of Boolean)

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ClientDesc() As String
        Get
            Return Me._ClientDesc
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ClientDesc")
            ' Like the other string columns, this setter accepts Nothing and reports a change
            ' even when the value is the same.
            Me._ClientDesc = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ClientDesc")
        End Set
    End Property

    Private _ClientDesc As String

    #End Region

End Class

#End Region
