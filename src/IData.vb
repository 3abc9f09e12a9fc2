''' <summary>
''' The data calls that Data offers to other programs. Each one reports failure through ErrorDesc.
''' </summary>
Public Interface IData
    ''' <summary>
    ''' The location lists form a chain, each taking the names already chosen above it (City, then
    ''' Area, Building and Floor), so a caller fills one level before asking for the next.
    ''' </summary>
    Function GetCityNames(ByRef ErrorDesc As String) As List(Of String)
    Function GetLocations(ByVal City As String, ByRef ErrorDesc As String) As List(Of String)
    Function GetBuildings(ByVal City As String, ByVal Area As String, ByRef ErrorDesc As String) As List(Of String)
    Function GetFloor(ByVal City As String, ByVal Area As String, ByVal Building As String, ByRef ErrorDesc As String) As List(Of String)
    Function GetOffice(ByVal City As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByRef ErrorDesc As String) As List(Of String)
    ''' <summary>
    ''' Assetrec goes in with the scanned number and the scanning location and comes back filled
    ''' from the register; a True result can still carry a marker in ErrorDesc.
    ''' </summary>
    Function GetAssetInfo(ByRef Assetrec As NorleTixRegister, ByRef ErrorDesc As String) As Boolean
    Function GetStatuses() As List(Of Bas_Status)
    Function ReconsileAsset(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal TagNumber As String, ByVal ReconsileRemarks As String, ByRef ErrorDesc As String) As Boolean
    Function UpdateAssetInfo(ByVal MajoreCategory As String, ByVal MinorCategory As String, ByVal Description As String, ByVal SerialNumber As String, ByVal AssetSystemPrimeryKey As Integer, ByRef ErrorDesc As String) As Boolean
    ''' <summary>
    ''' Status 0 asks for every status; any other value lists only rows with that status.
    ''' </summary>
    Function GetAssetsList(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal Status As Integer, ByRef ErrorDesc As String) As List(Of NorleTixRegister)
    ''' <summary>
    ''' The result holds Total, Pending, Reconsiled and Missing as strings, and "All" at a level
    ''' stops filtering on that level and every level below it.
    ''' </summary>
    Function GetAssetsCount(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByRef ErrorDesc As String) As Dictionary(Of String, String)
End Interface
