''' <summary>
''' Three holder classes with constructors and auto-properties only. DisplayRecords pairs eleven
''' text fields with the NorleTixRegister entity they belong to, SearchCriteria holds five location
''' fields, and PieItemSource pairs a string key with an integer. None of them has any other logic.
''' </summary>
Public Class DisplayRecords
    ''' <summary>
    ''' Each argument is stored unchanged in its matching property, so a Nothing argument replaces
    ''' the String.Empty default with Nothing.
    ''' </summary>
    Public Sub New(ByVal AssetNumber As String, ByVal MajoreCategory As String, ByVal MinorCategory As String, _
                   ByVal TagNumber As String, ByVal SerialNumber As String, ByVal BookType As String, ByVal City As String, _
                   ByVal Location As String, ByVal Building As String, ByVal Floor As String, _
                   ByVal Office As String, ByVal DbRecord As NorleTixRegister)
        Me._AssetNumber = AssetNumber
        Me._MajoreCategory = MajoreCategory
        Me._MinorCategory = MinorCategory
        Me._TagNumber = TagNumber
        Me._SerialNumber = SerialNumber
        Me._BookType = BookType
        Me._City = City
        Me._Location = Location
        Me._Building = Building
        Me._Floor = Floor
        Me._Office = Office
        ' Only the reference is stored, not a copy, so changes made through _DbRecord change that
        ' same NorleTixRegister object.
        Me._DbRecord = DbRecord
    End Sub
    Property _AssetNumber As String = String.Empty
    Property _MajoreCategory As String = String.Empty
    Property _MinorCategory As String = String.Empty
    Property _TagNumber As String = String.Empty
    Property _SerialNumber As String = String.Empty
    Property _BookType As String = String.Empty
    Property _City As String = String.Empty
    Property _Location As String = String.Empty
    Property _Building As String = String.Empty
    Property _Floor As String = String.Empty
    Property _Office As String = String.Empty
    Property _DbRecord As NorleTixRegister = Nothing
End Class

Public Class SearchCriteria

    ''' <summary>
    ''' As in DisplayRecords, the arguments overwrite every default, including with Nothing.
    ''' </summary>
    Public Sub New(ByVal City As String, ByVal Location As String, ByVal Building As String, ByVal Floor As String, ByVal Office As String)
        Me._City = City
        Me._Location = Location
        Me._Building = Building
        Me._Floor = Floor
        Me._Office = Office
    End Sub
    Property _City As String = String.Empty
    Property _Location As String = String.Empty
    Property _Building As String = String.Empty
    Property _Floor As String = String.Empty
    Property _Office As String = String.Empty

End Class

Public Class PieItemSource
    ''' <summary>
    ''' The parameters carry the leading underscore here, while the properties it sets, key and
    ''' Value, do not.
    ''' </summary>
    Public Sub New(ByVal _Key As String, ByVal _Value As Integer)
        Me.key = _Key
        Me.Value = _Value
    End Sub
    Property key As String
    Property Value As Integer
End Class
