' Lets the user narrow a location in five cascading combo boxes (city, location, building, floor,
' office) and then shows either a per-key asset count graph or a list of asset records, with a
' details view and an export to an .xls file. Loaded fills the city list, and each combo's
' SelectionChanged fills the level below it from clsData. The report handlers call one of two
' ShowReport overloads, which validate the selections and then query clsData. No filter state is
' kept in fields: every query rereads the combo selections, and the listed records live only in
' the Tag of each Label in lstReport.
Imports System.Windows
Imports System.Windows.Controls

Public Class Desktop

    ''' <summary>
    ''' Hands control to a new AssetVerification page through the hosting frame's NavigationService,
    ''' so this page must be shown inside a navigation host.
    ''' </summary>
    Private Sub btnAssetTracking_Click(sender As Object, e As RoutedEventArgs) Handles btnAssetTracking.Click
        NavigationService.Navigate(New AssetVerification)
    End Sub
#Region "ReportRegion"
    ''' <summary>
    ''' Turns the five selections into a SearchCriteria, stopping at the first level from the top
    ''' whose selection is "All" and leaving every field below it empty. For example, city C1 with
    ''' location "All" gives ("C1", "All", "", "", ""). Any exception is shown in a message box, and
    ''' Nothing is returned.
    ''' </summary>
    Private Function GetValues() As SearchCriteria
        Dim RetVal As SearchCriteria = Nothing
        Try

            ' A city of "All" returns at once, so the lower combos are never read and may be
            ' empty.
            If cboCity.SelectedItem IsNot Nothing Then
                If cboCity.SelectedItem.ToString = "All" Then
                    RetVal = New SearchCriteria("All", String.Empty, String.Empty, String.Empty, String.Empty)
                    Return RetVal
                End If
            End If

            If cboLocation.SelectedItem IsNot Nothing Then

                If cboLocation.SelectedItem.ToString = "All" Then
                    RetVal = New SearchCriteria(cboCity.SelectedItem.ToString, "All", String.Empty, String.Empty, String.Empty)
                    Return RetVal
                End If
            End If

            If cboBuilding.SelectedItem IsNot Nothing Then

                If cboBuilding.SelectedItem.ToString = "All" Then
                    RetVal = New SearchCriteria(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, "All", String.Empty, String.Empty)
                    Return RetVal
                End If
            End If

            If cboFloor.SelectedItem IsNot Nothing Then

                If cboFloor.SelectedItem.ToString = "All" Then
                    RetVal = New SearchCriteria(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, "All", String.Empty)
                    Return RetVal
                End If
            End If

            If cboOffice.SelectedItem IsNot Nothing Then

                If cboOffice.SelectedItem.ToString = "All" Then
                    RetVal = New SearchCriteria(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, "All")
                    Return RetVal
                End If
            End If

            ' Reached only when no level is "All". Every combo must then have a selection, or
            ' ToString on a missing selection throws and the Catch below returns Nothing.
            If RetVal Is Nothing Then
                RetVal = New SearchCriteria(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, cboOffice.SelectedItem.ToString)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            RetVal = Nothing
        End Try
        Return RetVal
    End Function
    ''' <summary>
    ''' ReportType.Graph is an enum argument, so this call binds to the enum overload of ShowReport
    ''' and not to the Integer one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs) Handles Button1.Click
        ShowReport(ReportType.Graph)
    End Sub


    ''' <summary>
    ''' Selects the branch in the enum overload of ShowReport; only Graph assigns anything to the
    ''' screen.
    ''' </summary>
    Private Enum ReportType
        Graph
        AllReport
        Pending
        Reconsiled
    End Enum
    ''' <summary>
    ''' Validates with the parameterless check, which accepts "All" at any level, then builds the
    ''' criteria. Both steps exit quietly on failure, because each has already shown its own
    ''' message.
    ''' </summary>
    Private Sub ShowReport(ByVal ShowType As ReportType)
        If Not VerifyRequiredFieldToReconsile() Then
            Exit Sub
        End If
        Dim objData As New clsData
        Dim oError As String = String.Empty
        ' Called after validation, so every level above the first "All" is known to have a
        ' selection when GetValues reads it.
        Dim objSearchCriteria As SearchCriteria = Me.GetValues
        If objSearchCriteria Is Nothing Then
            Exit Sub
        End If

        Select Case ShowType
            Case ReportType.Graph
                ' Each dictionary entry becomes one PieItemSource, with the key as the label and
                ' the value as the count text passed on unchanged.
                Dim Records As Dictionary(Of String, String) = objData.GetAssetsCount(objSearchCriteria._City, objSearchCriteria._Location, objSearchCriteria._Building, objSearchCriteria._Floor, objSearchCriteria._Office, oError)
                Dim RecrodToView As New List(Of PieItemSource)
                For Each item In Records
                    RecrodToView.Add(New PieItemSource(item.Key, item.Value))
                Next
                ' Replacing ItemsSource rebinds lstGraph to the new list, so results from an
                ' earlier run do not remain.
                lstGraph.ItemsSource = RecrodToView
            Case ReportType.AllReport
                Dim Records As Dictionary(Of String, String) = objData.GetAssetsCount(objSearchCriteria._City, objSearchCriteria._Location, objSearchCriteria._Building, objSearchCriteria._Floor, objSearchCriteria._Office, oError)
                Dim RecrodToView As New List(Of PieItemSource)

                For Each item In Records
                    RecrodToView.Add(New PieItemSource(item.Key, item.Value))
                Next

            Case ReportType.Pending


            Case ReportType.Reconsiled


        End Select

       
    End Sub
    ''' <summary>
    ''' Clears cboCity before adding, so running this again does not duplicate the entries. "All" is
    ''' added first, so it stays at index 0 ahead of the cities from clsData.
    ''' </summary>
    Private Sub PopulateData()
        Dim objData As New clsData
        Dim oError As String = String.Empty
        Dim ListOfCity As List(Of String) = objData.GetCities(oError)

        cboCity.Items.Clear()
        cboCity.Items.Add("All")
        For Each item In ListOfCity
            cboCity.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Clearing a child combo's Items fires that combo's SelectionChanged with no selection. The
    ''' Nothing test makes that handler return at once. Only the next level down is refilled, the
    ''' levels below it are emptied, and choosing "All" leaves the lower lists as they were.
    ''' </summary>
    Private Sub cboCity_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboCity.SelectionChanged
        ' An empty or "All" city also exits, so GetLocations is only ever asked for a real city
        ' name.
        If cboCity.SelectedItem Is Nothing OrElse cboCity.SelectedItem.ToString = String.Empty OrElse cboCity.SelectedItem.ToString = "All" Then Exit Sub
        Dim oError As String = String.Empty
        Dim objData As New clsData
        Dim ListofLocation As List(Of String) = objData.GetLocations(cboCity.SelectedItem.ToString, oError)
        cboLocation.Items.Clear()
        cboBuilding.Items.Clear()
        cboFloor.Items.Clear()
        cboOffice.Items.Clear()
        cboLocation.Items.Add("All")
        For Each item In ListofLocation
            cboLocation.Items.Add(item)
        Next

    End Sub

    ''' <summary>
    ''' The query passes the city as well as the location, so the building list depends on the whole
    ''' path above it and not on the location name alone.
    ''' </summary>
    Private Sub cboLocation_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboLocation.SelectionChanged
        If cboLocation.SelectedItem Is Nothing OrElse cboLocation.SelectedItem.ToString = String.Empty OrElse cboLocation.SelectedItem.ToString = "All" Then Exit Sub
        Dim oError As String = String.Empty
        Dim objData As New clsData
        Dim ListofBuilding As List(Of String) = objData.GetBuildings(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, oError)
        cboBuilding.Items.Clear()
        cboFloor.Items.Clear()
        cboOffice.Items.Clear()
        cboBuilding.Items.Add("All")
        For Each item In ListofBuilding
            cboBuilding.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Reads the city and location selections directly. This handler only gets past the guard after
    ''' the upper combos have been filled and chosen, so those selections are expected to be set.
    ''' </summary>
    Private Sub cboBuilding_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboBuilding.SelectionChanged

        If cboBuilding.SelectedItem Is Nothing OrElse cboBuilding.SelectedItem.ToString = String.Empty OrElse cboBuilding.SelectedItem.ToString = "All" Then Exit Sub

        Dim oError As String = String.Empty
        Dim objData As New clsData
        Dim ListofFloor As List(Of String) = objData.GetFloors(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, oError)
        cboFloor.Items.Clear()
        cboOffice.Items.Clear()
        cboFloor.Items.Add("All")
        For Each item In ListofFloor
            cboFloor.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' The office query takes all four upper selections, and only cboOffice is cleared because it
    ''' is the last level.
    ''' </summary>
    Private Sub cboFloor_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboFloor.SelectionChanged
        If cboFloor.SelectedItem Is Nothing OrElse cboFloor.SelectedItem.ToString = String.Empty OrElse cboFloor.SelectedItem.ToString = "All" Then Exit Sub

        Dim oError As String = String.Empty
        Dim objData As New clsData
        Dim ListofOffice As List(Of String) = objData.GetOffice(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, oError)
        cboOffice.Items.Clear()
        cboOffice.Items.Add("All")
        For Each item In ListofOffice
            cboOffice.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Requires a real selection at all five levels, each with non-empty text. Here "All" counts as
    ''' an ordinary value and ends nothing early. The first missing level shows its message and
    ''' returns False, so the user sees one message at a time.
    ''' </summary>
    Private Function VerifyRequiredFieldToReconsile(ByVal IsForReport As Boolean) As Boolean
        Dim RetVal As Boolean = False

        If cboCity.SelectedItem Is Nothing Then
            MessageBox.Show("Emirates is required")
            Return False
        End If

        If cboLocation.SelectedItem Is Nothing Then
            MessageBox.Show("Location is required")
            Return False
        End If


        If cboBuilding.SelectedItem Is Nothing Then
            MessageBox.Show("Building is required")
            Return False
        End If

        If cboFloor.SelectedItem Is Nothing Then
            MessageBox.Show("Floor is required")
            Return False
        End If

        If cboOffice.SelectedItem Is Nothing Then
            MessageBox.Show("Office Number is required")
            Return False
        End If

        ' The text checks run only after all five Nothing checks pass, so these ToString calls
        ' never see a missing selection.
        If cboCity.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Emirates is required")
            Return False
        End If

        If cboLocation.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Location is required")
            Return False
        End If


        If cboBuilding.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Building is required")
            Return False
        End If

        If cboFloor.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Floor is required")
            Return False
        End If

        If cboOffice.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Office Number is required")
            Return False
        End If

        RetVal = True
        Return RetVal
    End Function
    ''' <summary>
    ''' Walks the levels from the top and returns True at the first "All", so a city of "All" passes
    ''' with every lower combo empty. A level below the first "All" is never checked.
    ''' </summary>
    Private Function VerifyRequiredFieldToReconsile() As Boolean
        Dim RetVal As Boolean = False
        If cboCity.SelectedItem Is Nothing Then
            MessageBox.Show("Emirates is required")
            Return False
        End If
        ' Each "All" test sits right after that level's Nothing check, so the lower levels are
        ' only required when every level above is a specific value.
        If cboCity.SelectedItem.ToString = "All" Then
            Return True
        End If

        If cboLocation.SelectedItem Is Nothing Then
            MessageBox.Show("Location is required")
            Return False
        End If

        If cboLocation.SelectedItem.ToString = "All" Then
            Return True
        End If

        If cboBuilding.SelectedItem Is Nothing Then
            MessageBox.Show("Building is required")
            Return False
        End If
        If cboBuilding.SelectedItem.ToString = "All" Then
            Return True
        End If

        If cboFloor.SelectedItem Is Nothing Then
            MessageBox.Show("Floor is required")
            Return False
        End If
        If cboFloor.SelectedItem.ToString = "All" Then
            Return True
        End If
        If cboOffice.SelectedItem Is Nothing Then
            MessageBox.Show("Office Number is required")
            Return False
        End If
        If cboOffice.SelectedItem.ToString = "All" Then
            Return True
        End If

        ' Reached only when none of the five levels is "All". At that point all five selections
        ' exist, so these empty-text checks run safely.
        If cboCity.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Emirates is required")
            Return False
        End If

        If cboLocation.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Location is required")
            Return False
        End If


        If cboBuilding.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Building is required")
            Return False
        End If

        If cboFloor.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Floor is required")
            Return False
        End If

        If cboOffice.SelectedItem.ToString = String.Empty Then
            MessageBox.Show("Office Number is required")
            Return False
        End If
        RetVal = True
        Return RetVal
    End Function

#End Region

    ''' <summary>
    ''' Refills the city list whenever Loaded fires. Lower combos keep whatever they held until a
    ''' new city is chosen.
    ''' </summary>
    Private Sub Desktop_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        PopulateData()

    End Sub

    ''' <summary>
    ''' The literal 0 is an Integer, so this call binds to the Integer overload of ShowReport, which
    ''' passes the value to GetAssetsList as its status argument. The two handlers below do the same
    ''' with 1 and 2.
    ''' </summary>
    Private Sub txtReportAll_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles txtReportAll.MouseLeftButtonDown

        Me.ShowReport(0)
    End Sub

    Private Sub txtReportPending_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles txtReportPending.MouseLeftButtonDown
        Me.ShowReport(1)
    End Sub

    Private Sub txtReportReconsiled_MouseLeftButtonDown(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles txtReportReconsiled.MouseLeftButtonDown
        Me.ShowReport(2)
    End Sub

    ''' <summary>
    ''' Lists the assets that match all five selections and the given status. It fills
    ''' lstGroupReport with one line per major and minor category pair, and lstReport with one Label
    ''' per record, whose Tag holds that record.
    ''' </summary>
    Private Sub ShowReport(ByVal Status As Integer)
        ' Clearing the lists and resetting the count before validation means a failed check leaves
        ' an empty report, not stale results.
        lstReport.Items.Clear()
        lstGroupReport.Items.Clear()
        lblCount.Content = "Count()"

        ' Uses the strict check, so every level needs a specific selection or "All" before the
        ' five ToString calls below.
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If
        Dim objData As New clsData
        Dim oError As String = String.Empty


        ' Each record is copied into a DisplayRecords, which also keeps the original record so its
        ' Label Tag can be set later.
        Dim ListOfRecord As List(Of NorleTixRegister) = objData.GetAssetsList(cboCity.SelectedItem.ToString,
                                                                              cboLocation.SelectedItem.ToString,
                                                                              cboBuilding.SelectedItem.ToString,
                                                                              cboFloor.SelectedItem.ToString,
                                                                              cboOffice.SelectedItem.ToString,
                                                                              Status, oError)

        Dim RecordsToDisplay As New List(Of DisplayRecords)

        lstReport.Items.Clear()
        For Each item In ListOfRecord
            RecordsToDisplay.Add(New DisplayRecords(item.AssetNo,
                                                     item.MajorCategory,
                                                     item.MinorCategory,
                                                     item.TagNumber,
                                                    item.SerialNumber,
                                                                      item.BookType,
                                                    item.Emirates, item.Country,
                                                    item.Building, item.Floor, item.OfficeNumber, item))
        Next

        If RecordsToDisplay IsNot Nothing Then
            ' Collects the distinct major categories. The inner query then takes the distinct
            ' minor categories within each major, so every pair that occurs gets exactly one line.
            Dim GrpRecords = From obj In RecordsToDisplay
                             Select obj._MajoreCategory Distinct

            For Each GrpTitle In GrpRecords
                Dim oGrp = From obj In RecordsToDisplay
                          Where obj._MajoreCategory = GrpTitle
                          Select obj._MinorCategory Distinct

                For Each oMiner In oGrp
                    ' Counts all records in the current major category. The number is passed to
                    ' String.Format as argument 1, but the format string never uses it.
                    Dim GrpCount As Integer = (From obj In RecordsToDisplay
                                             Where obj._MajoreCategory = GrpTitle).Count

                    ' Counts the records that match both the major and the minor category; this
                    ' number is the one shown in brackets.
                    Dim GrpPostCount As Integer = (From obj In RecordsToDisplay
                                                           Where obj._MajoreCategory = GrpTitle AndAlso obj._MinorCategory = oMiner).Count


                    ' Shows the pair count, a tab, the minor category, an arrow, then the major
                    ' category. For example, major A with minor x twice and minor y once gives
                    ' "(2)<tab>  x-->A" and "(1)<tab>  y-->A".
                    lstGroupReport.Items.Add(New Label With {.Content = String.Format("({3}){0}  {4}-->{2}", vbTab, GrpCount, GrpTitle, GrpPostCount, oMiner)})
                Next
            Next
        End If

        For Each Item In RecordsToDisplay
            Dim Lbl As New Label
            ' Produces "Asset Number<tab>(n)<tab><tab> MinorCat<tab>(m)<tab>", with vbTab standing
            ' in for argument 1.
            Lbl.Content = String.Format("Asset Number{1}({0}){1}{1} MinorCat{1}({2}){1}", Item._AssetNumber, vbTab, Item._MinorCategory)
            ' The Tag holds the full NorleTixRegister record. The double-click details view and
            ' the Excel export both read it back from here, so it must stay that record type.
            Lbl.Tag = Item._DbRecord
            lstReport.Items.Add(Lbl)
        Next

        ' With no records the label keeps the "Count()" text set at the start.
        If lstReport.Items.Count > 0 Then
            lblCount.Content = String.Format("Count({0})", lstReport.Items.Count)
        End If

    End Sub

    ''' <summary>
    ''' Only Label items get the details view; anything else in the list is ignored.
    ''' </summary>
    Private Sub lstReport_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles lstReport.MouseDoubleClick
        If lstReport.SelectedItem IsNot Nothing Then
            Dim Obj As Label = TryCast(lstReport.SelectedItem, Label)
            If Obj IsNot Nothing Then
                ' Opens the stored record read-only in a modal window, so this page waits until
                ' that window closes.
                Dim ShowItemDetails As New ShowAssetRecord(ShowAssetRecord.ShowType.ShowOnly, Obj.Tag, False)
                ShowItemDetails.ShowDialog()
            End If
        End If

    End Sub

    Private Sub lstReport_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles lstReport.SelectionChanged

    End Sub

    ''' <summary>
    ''' Asks for a target file, collects the Tag record from each Label now in lstReport, and passes
    ''' them to clsExcel.
    ''' </summary>
    Private Sub btnExportToExcel_Click(sender As Object, e As RoutedEventArgs) Handles btnExportToExcel.Click

        Dim dlg As New Microsoft.Win32.SaveFileDialog()

        dlg.DefaultExt = ".xls" ' Default file extension

        dlg.Filter = "Excel document (.xls)|*.xls"
        Dim SaveFile As String = String.Empty
        ' GetValueOrDefault treats a dialog closed without an answer the same as Cancel, and both
        ' exit without exporting.
        If dlg.ShowDialog().GetValueOrDefault() Then
            SaveFile = dlg.FileName
        Else
            Exit Sub
        End If

        Dim ListOfRecod As New List(Of NorleTixRegister)

        ' Exports whatever lstReport currently holds, so the file matches the last ShowReport run
        ' and not the current combo selections.
        For Each Item In lstReport.Items
            If Item IsNot Nothing Then
                Dim Obj As Label = TryCast(Item, Label)
                If Obj IsNot Nothing Then
                    ListOfRecod.Add(Obj.Tag)
                End If
            End If
        Next
        ' An empty list produces no call to clsExcel, so no file is written even though a name was
        ' chosen.
        If ListOfRecod.Count > 0 Then
            Dim objExcel As New clsExcel
            objExcel.ExportToExcel(SaveFile, ListOfRecod)
            objExcel = Nothing
        End If


    End Sub

    ''' <summary>
    ''' Navigates to a new AssetReverify page through the same NavigationService as the asset
    ''' tracking button.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As RoutedEventArgs) Handles Button2.Click
        NavigationService.Navigate(New AssetReverify)
    End Sub
End Class
