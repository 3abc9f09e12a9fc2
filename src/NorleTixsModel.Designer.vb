Imports System.Data.Entity.Core.Objects
Imports System.Data.Entity.Core.Objects.DataClasses
Imports System.Data.Entity.Core.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization


<EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="NorleTixRegister_Pilot"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class NorleTixRegister_Pilot
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new NorleTixRegister_Pilot object.
    '''</summary>
    '''<param name="cID">Initial value of the cID property.</param>
    Public Shared Function CreateNorleTixRegister_Pilot(ByVal cID As Decimal) As NorleTixRegister_Pilot
        Dim entity As NorleTixRegister_Pilot = New NorleTixRegister_Pilot()
        entity.cID = cID
        Return entity
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property cID() As Decimal
        Get
            Return Me._cID
        End Get
        Set
            If (Me._cID <> Value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(Value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property
    Private _cID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property AssetNo() As String
        Get
            Return Me._AssetNo
        End Get
        Set
            Me.ReportPropertyChanging("AssetNo")
            Me._AssetNo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("AssetNo")
        End Set
    End Property
    Private _AssetNo As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MajorCategory() As String
        Get
            Return Me._MajorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MajorCategory")
            Me._MajorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MajorCategory")
        End Set
    End Property
    Private _MajorCategory As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MinorCategory() As String
        Get
            Return Me._MinorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MinorCategory")
            Me._MinorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MinorCategory")
        End Set
    End Property
    Private _MinorCategory As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property TagNumber() As String
        Get
            Return Me._TagNumber
        End Get
        Set
            Me.ReportPropertyChanging("TagNumber")
            Me._TagNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("TagNumber")
        End Set
    End Property
    Private _TagNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SerialNumber() As String
        Get
            Return Me._SerialNumber
        End Get
        Set
            Me.ReportPropertyChanging("SerialNumber")
            Me._SerialNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("SerialNumber")
        End Set
    End Property
    Private _SerialNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property BookType() As String
        Get
            Return Me._BookType
        End Get
        Set
            Me.ReportPropertyChanging("BookType")
            Me._BookType = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("BookType")
        End Set
    End Property
    Private _BookType As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Emirates() As String
        Get
            Return Me._Emirates
        End Get
        Set
            Me.ReportPropertyChanging("Emirates")
            Me._Emirates = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Emirates")
        End Set
    End Property
    Private _Emirates As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Area() As String
        Get
            Return Me._Area
        End Get
        Set
            Me.ReportPropertyChanging("Area")
            Me._Area = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Area")
        End Set
    End Property
    Private _Area As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Building() As String
        Get
            Return Me._Building
        End Get
        Set
            Me.ReportPropertyChanging("Building")
            Me._Building = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Building")
        End Set
    End Property
    Private _Building As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Floor() As String
        Get
            Return Me._Floor
        End Get
        Set
            Me.ReportPropertyChanging("Floor")
            Me._Floor = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Floor")
        End Set
    End Property
    Private _Floor As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property OfficeNumber() As String
        Get
            Return Me._OfficeNumber
        End Get
        Set
            Me.ReportPropertyChanging("OfficeNumber")
            Me._OfficeNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("OfficeNumber")
        End Set
    End Property
    Private _OfficeNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Status() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Status
        End Get
        Set
            Me.ReportPropertyChanging("Status")
            Me._Status = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Status")
        End Set
    End Property
    Private _Status As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DateReconsile() As Global.System.Nullable(Of Date)
        Get
            Return Me._DateReconsile
        End Get
        Set
            Me.ReportPropertyChanging("DateReconsile")
            Me._DateReconsile = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("DateReconsile")
        End Set
    End Property
    Private _DateReconsile As Global.System.Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ReconsileRemarks() As String
        Get
            Return Me._ReconsileRemarks
        End Get
        Set
            Me.ReportPropertyChanging("ReconsileRemarks")
            Me._ReconsileRemarks = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ReconsileRemarks")
        End Set
    End Property
    Private _ReconsileRemarks As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property IsInfoModified() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._IsInfoModified
        End Get
        Set
            Me.ReportPropertyChanging("IsInfoModified")
            Me._IsInfoModified = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsInfoModified")
        End Set
    End Property
    Private _IsInfoModified As Global.System.Nullable(Of Boolean)
    
    #End Region
    
End Class

<EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="ReconsileNorleTixRegister"),  _
 Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class ReconsileNorleTixRegister
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new ReconsileNorleTixRegister object.
    '''</summary>
    '''<param name="cID">Initial value of the cID property.</param>
    Public Shared Function CreateReconsileNorleTixRegister(ByVal cID As Decimal) As ReconsileNorleTixRegister
        Dim entity As ReconsileNorleTixRegister = New ReconsileNorleTixRegister()
        entity.cID = cID
        Return entity
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property cID() As Decimal
        Get
            Return Me._cID
        End Get
        Set
            If (Me._cID <> Value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property
    Private _cID As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property RefNumber() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._RefNumber
        End Get
        Set
            Me.ReportPropertyChanging("RefNumber")
            Me._RefNumber = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RefNumber")
        End Set
    End Property
    Private _RefNumber As Global.System.Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property AssetNo() As String
        Get
            Return Me._AssetNo
        End Get
        Set
            Me.ReportPropertyChanging("AssetNo")
            Me._AssetNo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("AssetNo")
        End Set
    End Property
    Private _AssetNo As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MajorCategory() As String
        Get
            Return Me._MajorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MajorCategory")
            Me._MajorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MajorCategory")
        End Set
    End Property
    Private _MajorCategory As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MinorCategory() As String
        Get
            Return Me._MinorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MinorCategory")
            Me._MinorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MinorCategory")
        End Set
    End Property
    Private _MinorCategory As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property TagNumber() As String
        Get
            Return Me._TagNumber
        End Get
        Set
            Me.ReportPropertyChanging("TagNumber")
            Me._TagNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("TagNumber")
        End Set
    End Property
    Private _TagNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property SerialNumber() As String
        Get
            Return Me._SerialNumber
        End Get
        Set
            Me.ReportPropertyChanging("SerialNumber")
            Me._SerialNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("SerialNumber")
        End Set
    End Property
    Private _SerialNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property BookType() As String
        Get
            Return Me._BookType
        End Get
        Set
            Me.ReportPropertyChanging("BookType")
            Me._BookType = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("BookType")
        End Set
    End Property
    Private _BookType As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Emirates() As String
        Get
            Return Me._Emirates
        End Get
        Set
            Me.ReportPropertyChanging("Emirates")
            Me._Emirates = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Emirates")
        End Set
    End Property
    Private _Emirates As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Area() As String
        Get
            Return Me._Area
        End Get
        Set
            Me.ReportPropertyChanging("Area")
            Me._Area = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Area")
        End Set
    End Property
    Private _Area As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Building() As String
        Get
            Return Me._Building
        End Get
        Set
            Me.ReportPropertyChanging("Building")
            Me._Building = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Building")
        End Set
    End Property
    Private _Building As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Floor() As String
        Get
            Return Me._Floor
        End Get
        Set
            Me.ReportPropertyChanging("Floor")
            Me._Floor = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Floor")
        End Set
    End Property
    Private _Floor As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property OfficeNumber() As String
        Get
            Return Me._OfficeNumber
        End Get
        Set
            Me.ReportPropertyChanging("OfficeNumber")
            Me._OfficeNumber = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("OfficeNumber")
        End Set
    End Property
    Private _OfficeNumber As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Status() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Status
        End Get
        Set
            Me.ReportPropertyChanging("Status")
            Me._Status = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Status")
        End Set
    End Property
    Private _Status As Global.System.Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property ActionTimeStamp() As Global.System.Nullable(Of Date)
        Get
            Return Me._ActionTimeStamp
        End Get
        Set
            Me.ReportPropertyChanging("ActionTimeStamp")
            Me._ActionTimeStamp = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ActionTimeStamp")
        End Set
    End Property
    Private _ActionTimeStamp As Global.System.Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Remarks() As String
        Get
            Return Me._Remarks
        End Get
        Set
            Me.ReportPropertyChanging("Remarks")
            Me._Remarks = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Remarks")
        End Set
    End Property
    Private _Remarks As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DescriptionWhenCaptured() As String
        Get
            Return Me._DescriptionWhenCaptured
        End Get
        Set
            Me.ReportPropertyChanging("DescriptionWhenCaptured")
            Me._DescriptionWhenCaptured = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("DescriptionWhenCaptured")
        End Set
    End Property
    Private _DescriptionWhenCaptured As String
    
    #End Region
    
End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="Setup_AssetCategories")>  _
Public Class Setup_AssetCategories
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Setup_AssetCategories object.
    '''</summary>
    '''<param name="cID">Initial value of the cID property.</param>
    Public Shared Function CreateSetup_AssetCategories(ByVal cID As Integer) As Setup_AssetCategories
        Dim entity As Setup_AssetCategories = New Setup_AssetCategories()
        entity.cID = cID
        Return entity
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property cID() As Integer
        Get
            Return Me._cID
        End Get
        Set
            If (Me._cID <> Value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property
    Private _cID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MajorCategory() As String
        Get
            Return Me._MajorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MajorCategory")
            Me._MajorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MajorCategory")
        End Set
    End Property
    Private _MajorCategory As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property MinorCategory() As String
        Get
            Return Me._MinorCategory
        End Get
        Set
            Me.ReportPropertyChanging("MinorCategory")
            Me._MinorCategory = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("MinorCategory")
        End Set
    End Property
    Private _MinorCategory As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property AssetCount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._AssetCount
        End Get
        Set
            Me.ReportPropertyChanging("AssetCount")
            Me._AssetCount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("AssetCount")
        End Set
    End Property
    Private _AssetCount As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property EntityName() As String
        Get
            Return Me._EntityName
        End Get
        Set
            Me.ReportPropertyChanging("EntityName")
            Me._EntityName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("EntityName")
        End Set
    End Property
    Private _EntityName As String
    
    #End Region
    
End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="Setup_Location")>  _
Public Class Setup_Location
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Setup_Location object.
    '''</summary>
    '''<param name="cID">Initial value of the cID property.</param>
    Public Shared Function CreateSetup_Location(ByVal cID As Integer) As Setup_Location
        Dim entity As Setup_Location = New Setup_Location()
        entity.cID = cID
        Return entity
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property cID() As Integer
        Get
            Return Me._cID
        End Get
        Set
            If (Me._cID <> Value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property
    Private _cID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property cCity() As String
        Get
            Return Me._cCity
        End Get
        Set
            Me.ReportPropertyChanging("cCity")
            Me._cCity = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cCity")
        End Set
    End Property
    Private _cCity As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property cLocation() As String
        Get
            Return Me._cLocation
        End Get
        Set
            Me.ReportPropertyChanging("cLocation")
            Me._cLocation = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("cLocation")
        End Set
    End Property
    Private _cLocation As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property LocationType() As String
        Get
            Return Me._LocationType
        End Get
        Set
            Me.ReportPropertyChanging("LocationType")
            Me._LocationType = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("LocationType")
        End Set
    End Property
    Private _LocationType As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property AssetCount() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._AssetCount
        End Get
        Set
            Me.ReportPropertyChanging("AssetCount")
            Me._AssetCount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("AssetCount")
        End Set
    End Property
    Private _AssetCount As Global.System.Nullable(Of Decimal)
    
    #End Region
    
End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=true),  _
 EdmEntityTypeAttribute(NamespaceName:="NorleTixsModel", Name:="User")>  _
Public Class User
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new User object.
    '''</summary>
    '''<param name="cID">Initial value of the cID property.</param>
    Public Shared Function CreateUser(ByVal cID As Integer) As User
        Dim entity As User = New User()
        entity.cID = cID
        Return entity
    End Function
    
    #End Region
    
    #Region "Primitive Properties"
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property cID() As Integer
        Get
            Return Me._cID
        End Get
        Set
            If (Me._cID <> Value) Then
                Me.ReportPropertyChanging("cID")
                Me._cID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("cID")
            End If
        End Set
    End Property
    Private _cID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Username() As String
        Get
            Return Me._Username
        End Get
        Set
            Me.ReportPropertyChanging("Username")
            Me._Username = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Username")
        End Set
    End Property
    Private _Username As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set
            Me.ReportPropertyChanging("Password")
            Me._Password = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Password")
        End Set
    End Property
    Private _Password As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property IsActive() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._IsActive
        End Get
        Set
            Me.ReportPropertyChanging("IsActive")
            Me._IsActive = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsActive")
        End Set
    End Property
    Private _IsActive As Global.System.Nullable(Of Boolean)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property IsAdmin() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._IsAdmin
        End Get
        Set
            Me.ReportPropertyChanging("IsAdmin")
            Me._IsAdmin = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsAdmin")
        End Set
    End Property
    Private _IsAdmin As Global.System.Nullable(Of Boolean)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property DisplayName() As String
        Get
            Return Me._DisplayName
        End Get
        Set
            Me.ReportPropertyChanging("DisplayName")
            Me._DisplayName = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("DisplayName")
        End Set
    End Property
    Private _DisplayName As String
    
    #End Region
    
End Class
