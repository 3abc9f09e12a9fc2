''' <summary>
''' Exposes lookups and updates for location lists, asset records, statuses and counts by passing
''' each call on to a new clsData instance and returning what it gives. No state is shared between
''' calls, so the methods can be called in any order. The location lookups build on one another:
''' each later one takes the city, area, building and floor values chosen for the earlier ones.
''' Exceptions from clsData are caught and reported through ErrorDesc rather than thrown to the
''' caller.
''' </summary>
Public Class Data
    Implements NorleTix.IData

    Public Function GetCityNames(ByRef ErrorDesc As String) As System.Collections.Generic.List(Of String) Implements NorleTix.IData.GetCityNames
        Dim dm As New clsData
        ' The list starts as Nothing, so if GetCities throws, the caller gets Nothing together
        ' with the exception message in ErrorDesc.
        Dim CityList As List(Of String) = Nothing
        Try
            CityList = dm.GetCities(ErrorDesc)
        Catch ex As Exception
            ' This replaces any text clsData may have written to ErrorDesc before it threw.
            ErrorDesc = ex.Message
        Finally
            ' This only drops the local reference; nothing is disposed here.
            dm = Nothing
        End Try
        Return CityList
    End Function

    Public Function GetLocations(ByVal City As String, ByRef ErrorDesc As String) As System.Collections.Generic.List(Of String) Implements NorleTix.IData.GetLocations
        Dim dm As New clsData
        Dim LocationList As List(Of String) = Nothing
        Try
            ' ErrorDesc is passed by reference, so clsData can report a failure without throwing;
            ' a caller should check ErrorDesc as well as the returned list.
            LocationList = dm.GetLocations(City, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            dm = Nothing
        End Try
        Return LocationList
    End Function

    Public Function GetBuildings(ByVal City As String, ByVal Area As String, ByRef ErrorDesc As String) As System.Collections.Generic.List(Of String) Implements NorleTix.IData.GetBuildings
        Dim dm As New clsData
        Dim BuildingList As List(Of String) = Nothing
        Try
            BuildingList = dm.GetBuildings(City, Area, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            dm = Nothing
        End Try
        Return BuildingList
    End Function

    Public Function GetFloor(ByVal City As String, ByVal Area As String, ByVal Building As String, ByRef ErrorDesc As String) As System.Collections.Generic.List(Of String) Implements NorleTix.IData.GetFloor
        Dim dm As New clsData
        Dim FloorList As List(Of String) = Nothing
        Try
            ' The interface member is GetFloor, but the call goes to clsData.GetFloors.
            FloorList = dm.GetFloors(City, Area, Building, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            dm = Nothing
        End Try
        Return FloorList
    End Function

    Public Function GetOffice(ByVal City As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByRef ErrorDesc As String) As System.Collections.Generic.List(Of String) Implements NorleTix.IData.GetOffice
        Dim dm As New clsData
        Dim OfficeList As List(Of String) = Nothing
        Try
            OfficeList = dm.GetOffice(City, Area, Building, Floor, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            dm = Nothing
        End Try
        Return OfficeList
    End Function

    ''' <summary>
    ''' Assetrec is ByRef, so clsData can fill in or replace the caller's record; the result is
    ''' False unless clsData returns True.
    ''' </summary>
    Public Function GetAssetInfo(ByRef Assetrec As NorleTix.NorleTixRegister, ByRef ErrorDesc As String) As Boolean Implements NorleTix.IData.GetAssetInfo
        Dim dm As New clsData
        Dim bResult As Boolean = False
        Try
            bResult = dm.GetAssetInfo(Assetrec, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = ex.Message
        Finally
            dm = Nothing
        End Try
        Return bResult
    End Function

    Public Function GetStatuses() As System.Collections.Generic.List(Of NorleTix.Bas_Status) Implements NorleTix.IData.GetStatuses
        Dim dm As New clsData
        ' The list starts empty, so if GetStatuses throws, the caller gets an empty list; with no
        ' ErrorDesc parameter, that looks the same as having no statuses.
        Dim status As New List(Of Bas_Status)
        Try
            status = dm.GetStatuses
        Catch ex As Exception
        Finally
            dm = Nothing
        End Try
        Return status
    End Function

    Public Function ReconsileAsset(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal TagNumber As String, ByVal ReconsileRemarks As String, ByRef ErrorDesc As String) As Boolean Implements NorleTix.IData.ReconsileAsset
        Dim dm As New clsData
        Dim bResult As Boolean = False
        Try
            bResult = dm.ReconsileAsset(Emirates, Area, Building, Floor, OfficeNo, TagNumber, ReconsileRemarks, ErrorDesc)
        Catch ex As Exception
            ' From here on, the methods report the fixed text "Error occurred" instead of the
            ' exception's own message.
            ErrorDesc = "Error occurred"
        Finally
            dm = Nothing
        End Try
        Return bResult
    End Function

    Public Function UpdateAssetInfo(ByVal MajoreCategory As String, ByVal MinorCategory As String, ByVal Description As String, ByVal SerialNumber As String, ByVal AssetSystemPrimeryKey As Integer, ByRef ErrorDesc As String) As Boolean Implements NorleTix.IData.UpdateAssetInfo
        Dim dm As New clsData
        Dim bResult As Boolean = False
        Try
            ' AssetSystemPrimeryKey picks the record to update; the four text values are passed on
            ' unchanged.
            bResult = dm.UpdateAssetInfo(MajoreCategory, MinorCategory, Description, SerialNumber, AssetSystemPrimeryKey, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = "Error occurred"
        Finally
            dm = Nothing
        End Try
        Return bResult
    End Function

    Public Function GetAssetsList(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal Status As Integer, ByRef ErrorDesc As String) As System.Collections.Generic.List(Of NorleTix.NorleTixRegister) Implements NorleTix.IData.GetAssetsList
        Dim dm As New clsData
        ' Unlike the location lookups, this starts with an empty list, so a failure returns an
        ' empty list rather than Nothing; ErrorDesc is what tells a failure apart from a search
        ' with no matches.
        Dim assetlist As New List(Of NorleTixRegister)
        Try
            assetlist = dm.GetAssetsList(Emirates, Area, Building, Floor, OfficeNo, Status, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = "Error occurred"
        Finally
            dm = Nothing
        End Try
        Return assetlist
    End Function

    Public Function GetAssetsCount(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByRef ErrorDesc As String) As System.Collections.Generic.Dictionary(Of String, String) Implements NorleTix.IData.GetAssetsCount
        Dim dm As New clsData
        ' A failure returns an empty dictionary, so callers should check ErrorDesc before reading
        ' the counts.
        Dim totalAssets As New Dictionary(Of String, String)
        Try
            totalAssets = dm.GetAssetsCount(Emirates, Area, Building, Floor, OfficeNo, ErrorDesc)
        Catch ex As Exception
            ErrorDesc = "Error occurred"
        Finally
            dm = Nothing
        End Try
        Return totalAssets
    End Function
End Class
