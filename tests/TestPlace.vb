''' <summary>
''' Rows for one test: every asset it adds lies in an Emirates of its own, and they are deleted with
''' the reconcile rows made from them when the test ends. xunit makes a new instance for each test.
''' </summary>
Public MustInherit Class TestPlace
    Implements IDisposable

    Protected ReadOnly City As String = "T" & Guid.NewGuid.ToString("N").Substring(0, 10)

    ''' <summary>
    ''' An asset or tag number that no other test uses.
    ''' </summary>
    Protected Function No(ByVal Name As String) As String
        Return City & "-" & Name
    End Function

    ''' <summary>
    ''' Adds a laptop to Area1 / B1 / F1 / Office of this test's Emirates and gives back its cID.
    ''' </summary>
    Protected Function AddAsset(ByVal AssetNo As String, ByVal Office As String, ByVal Status As Integer, Optional ByVal TagNumber As String = Nothing) As Decimal
        Using db As New NorleTixsEntities
            db.AddToNorleTixRegisters(New NorleTixRegister With {.AssetNo = AssetNo, .TagNumber = TagNumber, .Status = Status,
                                                                 .Emirates = City, .Area = "Area1", .Building = "B1", .Floor = "F1", .OfficeNumber = Office,
                                                                 .MajorCategory = "IT", .MinorCategory = "Laptop", .Description = "Laptop " & AssetNo})
            db.SaveChanges()
            Return db.NorleTixRegisters.First(Function(o) o.AssetNo = AssetNo).cID
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Using db As New NorleTixsEntities
            db.ExecuteStoreCommand("DELETE FROM ReconsileNorleTixRegister WHERE Emirates = {0}", City)
            db.ExecuteStoreCommand("DELETE FROM NorleTixRegister WHERE Emirates = {0}", City)
        End Using
    End Sub
End Class
