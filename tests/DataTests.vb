''' <summary>
''' The data jobs, through Data as other programs call it, against the MariaDB database.
''' </summary>
Public Class DataTests
    Inherits TestPlace

    ''' <summary>
    ''' Data is used as other programs call it, so each test goes through the same calls the pages
    ''' make.
    ''' </summary>
    Private ReadOnly _Data As New Data
    ''' <summary>
    ''' Every call writes its message into this one field, so a test that checks it after several
    ''' calls sees only what the calls left there.
    ''' </summary>
    Private _Error As String = String.Empty

    <Fact>
    Public Sub LocationListsNarrowDownOneLevelAtATime()
        ' Both rows share Area1 / B1 / F1, so each parent list must give that name once and only
        ' the office list gives two entries.
        AddAsset(No("1"), "O1", 1)
        AddAsset(No("2"), "O2", 1)

        ' Contains rather than Equal, since the table also holds the Emirates of other rows.
        Assert.Contains(City, _Data.GetCityNames(_Error))
        Assert.Equal({"Area1"}, _Data.GetLocations(City, _Error).ToArray)
        Assert.Equal({"B1"}, _Data.GetBuildings(City, "Area1", _Error).ToArray)
        Assert.Equal({"F1"}, _Data.GetFloor(City, "Area1", "B1", _Error).ToArray)
        ' Sorted first, since the order of the office names is not relied on.
        Assert.Equal({"O1", "O2"}, _Data.GetOffice(City, "Area1", "B1", "F1", _Error).OrderBy(Function(o) o).ToArray)
        Assert.Equal(String.Empty, _Error)
    End Sub

    <Fact>
    Public Sub LocationListsNeedTheirParentsAndGiveNothingWithoutRows()
        ' Each call leaves one required parent blank, with String.Empty or with Nothing, and the
        ' message names every level up to the first blank one.
        Assert.Null(_Data.GetLocations(String.Empty, _Error))
        Assert.Equal("City is required", _Error)
        Assert.Null(_Data.GetBuildings(City, String.Empty, _Error))
        Assert.Equal("City / Area is required", _Error)
        Assert.Null(_Data.GetFloor(City, "Area1", Nothing, _Error))
        Assert.Equal("City / Area / Building is required", _Error)
        Assert.Null(_Data.GetOffice(City, "Area1", "B1", String.Empty, _Error))
        Assert.Equal("City / Area / Building / Floor is required", _Error)

        ' Cleared so the check below proves that a known City with no rows gives Nothing without
        ' writing a message.
        _Error = String.Empty
        Assert.Null(_Data.GetLocations(City, _Error))
        Assert.Equal(String.Empty, _Error)
    End Sub

    ''' <summary>
    ''' Looks a number up as the scanning page does, at Area1 / B1 / F1 / Office.
    ''' </summary>
    Private Function Scan(ByVal ScannedNo As String, ByVal Office As String) As NorleTixRegister
        Dim Rec As New NorleTixRegister With {.AssetNo = ScannedNo, .Emirates = City, .Area = "Area1", .Building = "B1", .Floor = "F1", .OfficeNumber = Office}
        ' True is required even for the scans that report a marker, because the markers travel in
        ' _Error and not in the result.
        Assert.True(_Data.GetAssetInfo(Rec, _Error))
        Return Rec
    End Function

    <Fact>
    Public Sub ScanAtItsOwnLocationFillsTheRecord()
        ' Status 1 is the pending state that a reconcile moves to 2.
        Dim ID As Decimal = AddAsset(No("1"), "O1", 1, No("T1"))

        Dim Rec As NorleTixRegister = Scan(No("1"), "O1")

        Assert.Equal(String.Empty, _Error)
        Assert.Equal(ID, Rec.cID)
        Assert.Equal(No("T1"), Rec.TagNumber)
        Assert.Equal("Laptop", Rec.MinorCategory)
        Assert.Equal(1, Rec.Status)
    End Sub

    <Fact>
    Public Sub ScanAtAnotherLocationGivesTheRelocateMarker()
        Dim ID As Decimal = AddAsset(No("1"), "O1", 1)

        ' The row is found in O1 but scanned in O2, so the record keeps the scanning office while
        ' cID points at the existing asset.
        Dim Rec As NorleTixRegister = Scan(No("1"), "O2")

        Assert.Contains("xxx5xxx", _Error)
        Assert.Equal(ID, Rec.cID)
        Assert.Equal("O2", Rec.OfficeNumber)
    End Sub

    <Fact>
    Public Sub TagScannedAtItsLocationGivesTheReplaceBarcodeMarker()
        Dim ID As Decimal = AddAsset(No("1"), "O1", 1, No("T1"))

        ' The tag number finds the same row as the asset number, and AssetNo comes back with the
        ' registered number.
        Dim Rec As NorleTixRegister = Scan(No("T1"), "O1")

        Assert.Contains("xxx9xxx", _Error)
        Assert.Equal(ID, Rec.cID)
        Assert.Equal(No("1"), Rec.AssetNo)
    End Sub

    <Fact>
    Public Sub UnknownNumberGivesTheExcessMarker()
        AddAsset(No("1"), "O1", 1)

        Scan(No("X"), "O1")

        Assert.Contains("xxx4xxx", _Error)
    End Sub

    <Fact>
    Public Sub ReconcileMovesPendingAssetToFoundWithDateAndRemarks()
        Dim ID As Decimal = AddAsset(No("1"), "O1", 1)

        ' The asset is pending (1) in the office given, so the call succeeds and the row moves to
        ' 2 with the remarks and a reconcile date.
        Assert.True(_Data.ReconsileAsset(City, "Area1", "B1", "F1", "O1", No("1"), "Seen on desk", _Error))

        Using db As New NorleTixsEntities
            Dim Rec As NorleTixRegister = db.NorleTixRegisters.First(Function(o) o.cID = ID)
            Assert.Equal(2, Rec.Status)
            Assert.Equal("Seen on desk", Rec.ReconsileRemarks)
            Assert.NotNull(Rec.DateReconsile)
        End Using
    End Sub

    <Fact>
    Public Sub ReconcileRefusesWhatIsNotPendingHere()
        ' No("1") is already at 2, No("2") is pending but in O2, and No("X") does not exist, one
        ' refusal each.
        AddAsset(No("1"), "O1", 2)
        AddAsset(No("2"), "O2", 1)

        Assert.False(_Data.ReconsileAsset(City, "Area1", "B1", "F1", "O1", No("1"), String.Empty, _Error))
        Assert.Equal("Asset is not pending to reconsile", _Error)
        Assert.False(_Data.ReconsileAsset(City, "Area1", "B1", "F1", "O1", No("2"), String.Empty, _Error))
        Assert.Contains("Office (O2)", _Error)
        Assert.False(_Data.ReconsileAsset(City, "Area1", "B1", "F1", "O1", No("X"), String.Empty, _Error))
        Assert.Equal("Asset Information not found", _Error)
    End Sub

    <Fact>
    Public Sub ModifyInfoAddsAReconcileRowAndMarksTheRegister()
        Dim ID As Decimal = AddAsset(No("1"), "O1", 1, No("T1"))

        ' cID is a Decimal while the call takes an Integer key.
        Assert.True(_Data.UpdateAssetInfo("IT", "Desktop", "New description", "SN9", CInt(ID), _Error))

        Using db As New NorleTixsEntities
            ' The new row is linked by RefNumber to the register cID and holds the new values
            ' beside the number, tag and location copied from the register.
            Dim Rec As ReconsileNorleTixRegister = db.ReconsileNorleTixRegisters.First(Function(o) o.RefNumber = ID)
            Assert.Equal({"Desktop", "New description", "SN9", No("1"), No("T1"), City, "O1"},
                         {Rec.MinorCategory, Rec.Description, Rec.SerialNumber, Rec.AssetNo, Rec.TagNumber, Rec.Emirates, Rec.OfficeNumber})
            Assert.True(db.NorleTixRegisters.First(Function(o) o.cID = ID).IsInfoModified)
        End Using

        ' A key of -1 matches no register row.
        Assert.False(_Data.UpdateAssetInfo("IT", "Desktop", String.Empty, String.Empty, -1, _Error))
        Assert.Equal("Record not found", _Error)
    End Sub

    <Fact>
    Public Sub AssetsListTakesOneStatusOrEveryStatusForZero()
        AddAsset(No("1"), "O1", 1)
        AddAsset(No("2"), "O1", 2)
        AddAsset(No("3"), "O2", 2)

        ' O2's row at status 2 is left out because the office is part of the filter.
        Assert.Equal({No("2")}, _Data.GetAssetsList(City, "Area1", "B1", "F1", "O1", 2, _Error).Select(Function(o) o.AssetNo).ToArray)
        Assert.Equal({No("1"), No("2")}, _Data.GetAssetsList(City, "Area1", "B1", "F1", "O1", 0, _Error).Select(Function(o) o.AssetNo).OrderBy(Function(o) o).ToArray)
    End Sub

    <Fact>
    Public Sub CountsForAnOfficeAndForScopesCutAtAll()
        AddAsset(No("1"), "O1", 1)
        AddAsset(No("2"), "O1", 2)
        AddAsset(No("3"), "O1", 5)
        AddAsset(No("4"), "O2", 3)

        Dim Counts As Dictionary(Of String, String) = _Data.GetAssetsCount(City, "Area1", "B1", "F1", "O1", _Error)
        ' O1 has statuses 1, 2 and 5: Total 3, Pending 1, Reconsiled 1, and Missing 0, so status 5
        ' counts only in Total.
        Assert.Equal({"3", "1", "1", "0"}, {Counts("Total"), Counts("Pending"), Counts("Reconsiled"), Counts("Missing")})

        ' "All" at Area counts the whole Emirates: O2's status 3 row adds 1 to Total (4) and to
        ' Missing.
        Counts = _Data.GetAssetsCount(City, "All", String.Empty, String.Empty, String.Empty, _Error)
        Assert.Equal({"4", "1", "1", "1"}, {Counts("Total"), Counts("Pending"), Counts("Reconsiled"), Counts("Missing")})

        ' "All" at Emirates counts the whole table, so Total is checked against a live count that
        ' includes rows from other tests.
        Counts = _Data.GetAssetsCount("All", String.Empty, String.Empty, String.Empty, String.Empty, _Error)
        Using db As New NorleTixsEntities
            Assert.Equal(db.NorleTixRegisters.Count.ToString, Counts("Total"))
        End Using
    End Sub
End Class
