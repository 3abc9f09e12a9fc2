' Reads and updates an asset register held in the NorleTixsEntities context. Cascading lookups
' (GetCities → GetLocations → GetBuildings → GetFloors → GetOffice) each narrow by the choices
' before them. GetAssetInfo resolves a scanned asset, while ReconsileAsset and UpdateAssetInfo
' write results back. Each method opens its own context in a Using block, except
' GetCountStatuswise, which borrows the one opened by GetAssetsCount. Failures come back through a
' ByRef ErrorDesc string rather than as exceptions, so callers must read it beside the return
' value; GetStatuses instead shows a message box from System.Windows.
Imports System.Windows
''' <summary>
''' Holds no fields, so methods can be called in any order and each reads the database fresh.
''' </summary>
Public Class clsData
    ''' <summary>
    ''' Returns the distinct Emirates values of every register row; these are the values the later
    ''' lookups take as City. After an exception the list is empty, so an empty result can mean
    ''' either no data or a failure.
    ''' </summary>
    Function GetCities(ByRef ErrorDesc As String) As List(Of String)
        Dim lst As New List(Of String)
        Try
            Using _Db As New NorleTixsEntities
                ' Distinct runs in the database and no ordering is applied, so callers should not
                ' rely on the order of the cities.
                Dim Cities = (From o In _Db.NorleTixRegisters
                                Select o.Emirates).Distinct.ToList

                lst = Cities

            End Using
        Catch ex As Exception
            ' ErrorDesc is written only on failure, so a caller must clear it before the call to
            ' tell a fresh error from an old one.
            ErrorDesc = ex.Message
        End Try

        Return lst
    End Function
    ''' <summary>
    ''' Returns the distinct Area values for rows whose Emirates equals City. It returns Nothing
    ''' both for an empty City (with ErrorDesc set) and for a city with no rows, but an empty list
    ''' after an exception, so callers must test for Nothing first.
    ''' </summary>
    Function GetLocations(ByVal City As String, ByRef ErrorDesc As String) As List(Of String)
        Dim Areas As New List(Of String)


        ' In VB a Nothing string compares equal to String.Empty, so a Nothing City also takes this
        ' exit.
        If City = String.Empty Then
            ErrorDesc = "City is required"
            Return Nothing
        End If

        Try
            Using _Db As New NorleTixsEntities


                Dim AreaNames = (From o In _Db.NorleTixRegisters
                                Where o.Emirates = City
                                Select o.Area).Distinct

                ' Count and ToList each send the query to the database, so the match is evaluated
                ' twice.
                If AreaNames.Count > 0 Then
                    Areas = AreaNames.ToList
                Else
                    Areas = Nothing
                End If
            End Using

        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return Areas
    End Function
    ''' <summary>
    ''' Returns the distinct Building values under one City and Area, with the same Nothing and
    ''' empty-list conventions as GetLocations.
    ''' </summary>
    Function GetBuildings(ByVal City As String, ByVal Area As String, ByRef ErrorDesc As String) As List(Of String)
        Dim Buildings As New List(Of String)


        ' Or evaluates both comparisons, and either argument being empty or Nothing rejects the
        ' call.
        If City = String.Empty Or Area = String.Empty Then
            ErrorDesc = "City / Area is required"
            Return Nothing
        End If

        Try
            Using _Db As New NorleTixsEntities


                Dim BuildingNames = (From o In _Db.NorleTixRegisters
                                Where o.Emirates = City AndAlso o.Area = Area
                                Select o.Building).Distinct

                If BuildingNames.Count > 0 Then
                    Buildings = BuildingNames.ToList
                Else
                    Buildings = Nothing
                End If
            End Using

        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return Buildings
    End Function
    ''' <summary>
    ''' Returns the distinct Floor values for one City, Area and Building; all three must be
    ''' non-empty.
    ''' </summary>
    Function GetFloors(ByVal City As String, ByVal Area As String, ByVal Building As String, ByRef ErrorDesc As String) As List(Of String)
        Dim Floors As New List(Of String)


        If City = String.Empty Or Area = String.Empty Or Building = String.Empty Then
            ErrorDesc = "City / Area / Building is required"
            Return Nothing
        End If

        Try
            Using _Db As New NorleTixsEntities


                Dim FloorNames = (From o In _Db.NorleTixRegisters
                                Where o.Emirates = City AndAlso o.Area = Area AndAlso o.Building = Building
                                Select o.Floor).Distinct

                If FloorNames.Count > 0 Then
                    Floors = FloorNames.ToList
                Else
                    Floors = Nothing
                End If
            End Using

        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return Floors
    End Function
    ''' <summary>
    ''' Last step of the cascade: returns the distinct OfficeNumber values on one floor, identified
    ''' by all four location parts.
    ''' </summary>
    Function GetOffice(ByVal City As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByRef ErrorDesc As String) As List(Of String)
        Dim Offices As New List(Of String)


        If City = String.Empty Or Area = String.Empty Or Building = String.Empty Or Floor = String.Empty Then
            ErrorDesc = "City / Area / Building / Floor is required"
            Return Nothing
        End If

        Try
            Using _Db As New NorleTixsEntities


                Dim OfficeNumbers = (From o In _Db.NorleTixRegisters
                                Where o.Emirates = City _
                                        AndAlso o.Area = Area _
                                        AndAlso o.Building = Building _
                                        AndAlso o.Floor = Floor
                                Select o.OfficeNumber).Distinct

                If OfficeNumbers.Count > 0 Then
                    Offices = OfficeNumbers.ToList
                Else
                    Offices = Nothing
                End If
            End Using

        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return Offices
    End Function
    ''' <summary>
    ''' Resolves a scanned asset into AssetRec, which arrives holding the location and any entered
    ''' identifiers and is filled in place. The first attempt matches on every non-empty field. The
    ''' second matches AssetNo anywhere and sets ErrorDesc to xxx5xxxRelocate. The third treats the
    ''' scanned AssetNo as a TagNumber within the location and sets xxx9xxxReplaceBarcode, or
    ''' xxx4xxxExcessed when nothing fits. Every path that finishes without an exception returns
    ''' True, so ErrorDesc is what tells the outcomes apart; a first-attempt match leaves it as
    ''' passed in.
    ''' </summary>
    Function GetAssetInfo(ByRef AssetRec As NorleTixRegister, ByRef ErrorDesc As String) As Boolean
        Dim blnRes As Boolean = False

        Try
            Using _Db As New NorleTixsEntities
                ' The whole register is loaded into memory and each block below narrows this list
                ' in turn, so cost grows with table size.
                Dim AssetInfo As List(Of NorleTixRegister) = _Db.NorleTixRegisters.ToList

                ' Each filter applies only when its field is filled. blnRes records that at least
                ' one filter ran, so an AssetRec with every field empty never matches in this
                ' first attempt.
                If AssetRec.Emirates <> String.Empty Then
                    Dim strEmirates As String = AssetRec.Emirates
                    AssetInfo = (From o In AssetInfo
                                    Where o.Emirates = strEmirates
                                    Select o).ToList
                    blnRes = True
                End If

                If AssetRec.Area <> String.Empty Then
                    Dim strArea As String = AssetRec.Area
                    AssetInfo = (From o In AssetInfo
                                    Where o.Area = strArea
                                    Select o).ToList
                    blnRes = True
                End If

                If AssetRec.Building <> String.Empty Then
                    Dim strBuilding As String = AssetRec.Building
                    AssetInfo = (From o In AssetInfo
                                Where o.Building = strBuilding
                                Select o).ToList
                    blnRes = True
                End If

                If AssetRec.Floor <> String.Empty Then
                    Dim strFloor As String = AssetRec.Floor
                    AssetInfo = (From o In AssetInfo
                                    Where o.Floor = strFloor
                                    Select o).ToList
                    blnRes = True
                End If

                If AssetRec.OfficeNumber <> String.Empty Then
                    Dim strOffice As String = AssetRec.OfficeNumber
                    AssetInfo = (From o In AssetInfo
                                    Where o.OfficeNumber = strOffice
                                    Select o).ToList
                    blnRes = True
                End If

                If AssetRec.AssetNo <> String.Empty Then
                    Dim strAssetNo As String = AssetRec.AssetNo
                    AssetInfo = (From o In AssetInfo
                         Where o.AssetNo = strAssetNo
                         Select o).ToList
                    blnRes = True
                End If

                If AssetRec.TagNumber <> String.Empty Then
                    Dim strTag As String = AssetRec.TagNumber
                    AssetInfo = (From o In AssetInfo
                                 Where o.TagNumber = strTag
                                 Select o).ToList
                    blnRes = True
                End If

                If AssetRec.SerialNumber <> String.Empty Then
                    Dim strSerial As String = AssetRec.SerialNumber
                    AssetInfo = (From o In AssetInfo
                                 Where o.SerialNumber = strSerial
                                 Select o).ToList
                    blnRes = True
                End If

                ' Location fields are not copied back, so AssetRec keeps the scanned location;
                ' only the asset's own details and cID are filled.
                If blnRes = True AndAlso AssetInfo.Count = 1 Then
                    AssetRec.AssetNo = AssetInfo.First.AssetNo
                    AssetRec.BookType = AssetInfo.First.BookType
                    AssetRec.Description = AssetInfo.First.Description
                    AssetRec.MajorCategory = AssetInfo.First.MajorCategory
                    AssetRec.MinorCategory = AssetInfo.First.MinorCategory
                    AssetRec.SerialNumber = AssetInfo.First.SerialNumber
                    AssetRec.Status = AssetInfo.First.Status
                    AssetRec.TagNumber = AssetInfo.First.TagNumber
                    AssetRec.cID = AssetInfo.First.cID
                Else
                    '' check If Asset no exists and Barcode has changed


                    AssetInfo = _Db.NorleTixRegisters.ToList


                    ' Example: AssetNo A1 scanned at office 101 but registered only at office 205
                    ' fails the first attempt, gives one row here and is reported as a relocation.
                    ' If AssetNo is empty the list stays the full table.
                    If AssetRec.AssetNo <> String.Empty Then
                        Dim strAssetNo As String = AssetRec.AssetNo
                        AssetInfo = (From o In AssetInfo
                             Where o.AssetNo = strAssetNo
                             Select o).ToList
                        blnRes = True
                    End If

                    '' re-assign asset data 


                    If blnRes = True AndAlso AssetInfo.Count = 1 Then
                        AssetRec.AssetNo = AssetInfo.First.AssetNo
                        AssetRec.BookType = AssetInfo.First.BookType
                        AssetRec.Description = AssetInfo.First.Description
                        AssetRec.MajorCategory = AssetInfo.First.MajorCategory
                        AssetRec.MinorCategory = AssetInfo.First.MinorCategory
                        AssetRec.SerialNumber = AssetInfo.First.SerialNumber
                        AssetRec.Status = AssetInfo.First.Status
                        AssetRec.TagNumber = AssetInfo.First.TagNumber
                        AssetRec.cID = AssetInfo.First.cID

                        ' AssetRec still holds the scanned location rather than the registered
                        ' one, so the caller can compare the two.
                        ErrorDesc = "xxx5xxxRelocate"   '' means asset exists but location is different
                    Else
                        '' check if we can find data using (City /Area / Building / Floor / Office)
                        AssetInfo = _Db.NorleTixRegisters.ToList


                        ' Third attempt: the table is reloaded and narrowed by location only, so
                        ' the identifier filters of the first attempt no longer apply.
                        If AssetRec.Emirates <> String.Empty Then
                            Dim strEmirates As String = AssetRec.Emirates
                            AssetInfo = (From o In AssetInfo
                                            Where o.Emirates = strEmirates
                                            Select o).ToList
                            blnRes = True
                        End If

                        If AssetRec.Area <> String.Empty Then
                            Dim strArea As String = AssetRec.Area
                            AssetInfo = (From o In AssetInfo
                                            Where o.Area = strArea
                                            Select o).ToList
                            blnRes = True
                        End If

                        If AssetRec.Building <> String.Empty Then
                            Dim strBuilding As String = AssetRec.Building
                            AssetInfo = (From o In AssetInfo
                                        Where o.Building = strBuilding
                                        Select o).ToList
                            blnRes = True
                        End If

                        If AssetRec.Floor <> String.Empty Then
                            Dim strFloor As String = AssetRec.Floor
                            AssetInfo = (From o In AssetInfo
                                            Where o.Floor = strFloor
                                            Select o).ToList
                            blnRes = True
                        End If

                        If AssetRec.OfficeNumber <> String.Empty Then
                            Dim strOffice As String = AssetRec.OfficeNumber
                            AssetInfo = (From o In AssetInfo
                                            Where o.OfficeNumber = strOffice
                                            Select o).ToList
                            blnRes = True
                        End If

                        '' check if Tag has changed 
                        Dim strScannedNo As String = AssetRec.AssetNo
                        ' The value scanned into AssetNo is compared with TagNumber, for a label
                        ' that carries the tag rather than the asset number.
                        AssetInfo = (From o In AssetInfo
                             Where o.TagNumber = strScannedNo
                             Select o).ToList
                        ' Because blnRes is set here on every path, the method returns True even
                        ' when the outcome is xxx4xxxExcessed.
                        blnRes = True
                        '' re-assign asset data 


                        If blnRes = True AndAlso AssetInfo.Count = 1 Then
                            ' AssetNo is overwritten with the registered asset number, replacing
                            ' the scanned tag value.
                            AssetRec.AssetNo = AssetInfo.First.AssetNo
                            AssetRec.BookType = AssetInfo.First.BookType
                            AssetRec.Description = AssetInfo.First.Description
                            AssetRec.MajorCategory = AssetInfo.First.MajorCategory
                            AssetRec.TagNumber = AssetInfo.First.TagNumber
                            AssetRec.MinorCategory = AssetInfo.First.MinorCategory
                            AssetRec.SerialNumber = AssetInfo.First.SerialNumber
                            AssetRec.Status = AssetInfo.First.Status
                            AssetRec.cID = AssetInfo.First.cID

                            ErrorDesc = "xxx9xxxReplaceBarcode"   '' means barcode has changed 
                        Else
                            ' No attempt produced exactly one row, and nothing is copied into
                            ' AssetRec.
                            ErrorDesc = "xxx4xxxExcessed"
                        End If
                    End If
                End If
            End Using

        Catch ex As Exception
            ' An exception replaces any marker string with its message, and blnRes keeps whatever
            ' value it had reached.
            ErrorDesc = ex.Message
        End Try
        Return blnRes
    End Function
    ''' <summary>
    ''' Loads every Bas_Status row. It takes no ErrorDesc; an exception shows a generic message box
    ''' and returns an empty list.
    ''' </summary>
    Function GetStatuses() As List(Of Bas_Status)
        Dim lstStatus As New List(Of Bas_Status)
        Try
            Using _Db As New NorleTixsEntities
                lstStatus = (From o In _Db.Bas_Status Select o).ToList
            End Using
        Catch ex As Exception
            MessageBox.Show("Error occcured")
        End Try

        Return lstStatus
    End Function

    ''' <summary>
    ''' Stores edited category, description and serial values for the register row whose cID equals
    ''' AssetSystemPrimeryKey without changing that row's own fields. The edits go into a new
    ''' ReconsileNorleTixRegister row that also copies the row's location and identifiers. The
    ''' register row is only flagged IsInfoModified.
    ''' </summary>
    Public Function UpdateAssetInfo(ByVal MajoreCategory As String, ByVal MinorCategory As String, ByVal Description As String, ByVal SerialNumber As String, ByVal AssetSystemPrimeryKey As Integer, ByRef ErrorDesc As String) As Boolean
        Dim blnRes As Boolean = False
        Try
            Using _Db As New NorleTixsEntities

                Dim Info As NorleTixRegister = (From o In _Db.NorleTixRegisters
                                                Where o.cID = AssetSystemPrimeryKey).FirstOrDefault

                If Info Is Nothing Then
                    ErrorDesc = "Record not found"
                    Return False
                End If
                Dim RecInf As New ReconsileNorleTixRegister
                RecInf.ActionTimeStamp = Now
                RecInf.MajorCategory = MajoreCategory
                RecInf.MinorCategory = MinorCategory
                RecInf.Description = Description
                RecInf.SerialNumber = SerialNumber
                RecInf.Area = Info.Area
                RecInf.AssetNo = Info.AssetNo
                RecInf.BookType = Info.BookType
                RecInf.Building = Info.Building
                RecInf.Country = Info.Country
                RecInf.Emirates = Info.Emirates
                ' RefNumber links the new row back to the register row by its cID.
                RecInf.RefNumber = Info.cID
                RecInf.Floor = Info.Floor
                RecInf.OfficeNumber = Info.OfficeNumber
                RecInf.TagNumber = Info.TagNumber

                ' AddObject only queues the insert; the single SaveChanges below writes it
                ' together with the IsInfoModified flag, so both or neither are stored.
                _Db.ReconsileNorleTixRegisters.AddObject(RecInf)
                Info.IsInfoModified = True

                _Db.SaveChanges()

                blnRes = True
            End Using
        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return blnRes
    End Function

    ''' <summary>
    ''' Marks an asset reconciled when it is found at exactly the given location with the given
    ''' AssetNo. A pending row (Status 1) becomes Status 2 with the current time and the remarks,
    ''' and the method returns True. A row found there but not pending returns False. An asset
    ''' present only elsewhere returns False with that location in ErrorDesc; otherwise the asset is
    ''' reported as not found.
    ''' </summary>
    Public Function ReconsileAsset(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal AssetNo As String, ByVal ReconsileRemarks As String, ByRef ErrorDesc As String) As Boolean
        Dim blnRes As Boolean = False
        Try
            Using _Db As New NorleTixsEntities

                Dim Info As NorleTixRegister = (From o In _Db.NorleTixRegisters
                                Where o.Emirates = Emirates _
                                        AndAlso o.Area = Area _
                                        AndAlso o.Building = Building _
                                        AndAlso o.Floor = Floor _
                                        AndAlso o.OfficeNumber = OfficeNo _
                                        AndAlso o.AssetNo = AssetNo).FirstOrDefault

                If Not Info Is Nothing Then
                    ' Only pending rows move to 2, so the date and remarks of an already
                    ' reconciled or missing asset are not overwritten.
                    If Info.Status = 1 Then

                        Info.Status = 2
                        Info.DateReconsile = Now
                        Info.ReconsileRemarks = ReconsileRemarks

                        _Db.SaveChanges()

                        Return True
                    Else
                        ErrorDesc = String.Format("Asset is not pending to reconsile")
                        Return False
                    End If
                End If

                ' Fallback search by AssetNo alone; when several rows share it, FirstOrDefault
                ' reports just one of them.
                Info = (From o In _Db.NorleTixRegisters
                                Where o.AssetNo = AssetNo).FirstOrDefault

                If Not Info Is Nothing Then
                    ' {0} is filled with vbNewLine, so the location details start on a new line;
                    ' the Emirates value is not included.
                    ErrorDesc = String.Format("Asset Information found under following location,({0}) Area ({1}) , Building ({2}), Floor ({3}), Office ({4})", vbNewLine, Info.Area, Info.Building, Info.Floor, Info.OfficeNumber)
                    Return False
                End If

                ErrorDesc = String.Format("Asset Information not found")
                Return False
            End Using
        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        ' Reached only after an exception, since every other path returns inside the Using block;
        ' blnRes is then still False.
        Return blnRes
    End Function

    ''' <summary>
    ''' Lists register rows at one exact location, matching all five parts as given; unlike
    ''' GetCountStatuswise, "All" has no special meaning here. A Status of 0 or below keeps every
    ''' status; otherwise the list is narrowed in memory after loading. After an exception ErrorDesc
    ''' is set and the list is normally empty.
    ''' </summary>
    Public Function GetAssetsList(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal Status As Integer, ByRef ErrorDesc As String) As List(Of NorleTixRegister)
        Dim lstResSet As New List(Of NorleTixRegister)
        Try
            Using _Db As New NorleTixsEntities
                lstResSet = _Db.NorleTixRegisters _
                                                .Where(Function(o) o.Emirates = Emirates _
                                                            AndAlso o.Area = Area _
                                                            AndAlso o.Building = Building _
                                                            AndAlso o.Floor = Floor _
                                                            AndAlso o.OfficeNumber = OfficeNo).ToList

                '' 1 = Pending
                '' 2 = Reconsiled

                If Status > 0 Then
                    lstResSet = lstResSet.Where(Function(o) o.Status = Status).ToList
                End If

            End Using
        Catch ex As Exception
            ErrorDesc = ex.Message
        End Try

        Return lstResSet
    End Function
    ''' <summary>
    ''' Counts rows with one Status under a location filter, using the context passed in by
    ''' GetAssetsCount instead of opening one. Emirates is skipped only for "All", while each lower
    ''' part is skipped for "All" or empty. Example: Emirates "All", Area "All" and Status 1 counts
    ''' every pending row.
    ''' </summary>
    Private Function GetCountStatuswise(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByVal Status As Integer, ByRef ErrorDesc As String, ByRef _Db As NorleTixsEntities) As Integer
        Dim _Res As List(Of NorleTixRegister)
        Try
            ' Rows with this Status are loaded first and then narrowed in memory. Passing 0
            ' loads every status, as it does in GetAssetsList.
            _Res = _Db.NorleTixRegisters.Where(Function(o) Status = 0 OrElse o.Status = Status).ToList
            ' Any value other than "All", empty included, is compared with Emirates.
            If Emirates = "All" Then
                _Res = _Res.ToList
            Else
                _Res = _Res.Where(Function(o) o.Emirates = Emirates).ToList
            End If

            If Area <> "All" AndAlso Area <> String.Empty Then _Res = _Res.Where(Function(o) o.Area = Area).ToList
            If Building <> "All" AndAlso Building <> String.Empty Then _Res = _Res.Where(Function(o) o.Building = Building).ToList
            If Floor <> "All" AndAlso Floor <> String.Empty Then _Res = _Res.Where(Function(o) o.Floor = Floor).ToList
            If OfficeNo <> "All" AndAlso OfficeNo <> String.Empty Then _Res = _Res.Where(Function(o) o.OfficeNumber = OfficeNo).ToList

            Return (_Res.Count)


        Catch ex As Exception
            ' After an exception the function ends without a Return, so it yields 0, the Integer
            ' default.
            ErrorDesc = ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Builds a location summary under the keys Total, Pending, Reconsiled and Missing by passing
    ''' Status 0, 1, 2 and 3 to GetCountStatuswise over one shared context. Total counts every
    ''' status, so it can exceed the sum of the other three when rows hold other values. Counts are
    ''' converted implicitly to strings, e.g. 12 becomes "12".
    ''' </summary>
    Function GetAssetsCount(ByVal Emirates As String, ByVal Area As String, ByVal Building As String, ByVal Floor As String, ByVal OfficeNo As String, ByRef ErrorDesc As String) As Dictionary(Of String, String)
        Dim Dic As New Dictionary(Of String, String)
        Dim blnRes As Boolean
        Try
            Using _Db As New NorleTixsEntities
                ' The four calls share one ErrorDesc, so an error from one call stays in place
                ' unless a later call also fails; a failed count still adds its key with 0.
                Dim Total As Integer = GetCountStatuswise(Emirates, Area, Building, Floor, OfficeNo, 0, ErrorDesc, _Db)
                blnRes = Not IsNothing(Total)
                If blnRes = True Then
                    Dic.Add("Total", Total)
                Else
                    Dic.Add("Total", "0")
                End If

                Dim Pending As Integer = GetCountStatuswise(Emirates, Area, Building, Floor, OfficeNo, 1, ErrorDesc, _Db)
                blnRes = Not IsNothing(Pending)
                If blnRes = True Then
                    Dic.Add("Pending", Pending)
                Else
                    Dic.Add("Pending", "0")
                End If

                Dim Reconsile As Integer = GetCountStatuswise(Emirates, Area, Building, Floor, OfficeNo, 2, ErrorDesc, _Db)
                blnRes = Not IsNothing(Reconsile)
                If blnRes = True Then
                    Dic.Add("Reconsiled", Reconsile)
                Else
                    Dic.Add("Reconsiled", "0")
                End If

                Dim Missing As Integer = GetCountStatuswise(Emirates, Area, Building, Floor, OfficeNo, 3, ErrorDesc, _Db)
                blnRes = Not IsNothing(Missing)
                If blnRes = True Then
                    Dic.Add("Missing", Missing)
                Else
                    Dic.Add("Missing", "0")
                End If


            End Using
        Catch ex As Exception
            ' An exception here, such as one raised while opening the context, returns whatever
            ' keys were added before it.
            ErrorDesc = ex.Message
        End Try
        Return Dic
    End Function

End Class
