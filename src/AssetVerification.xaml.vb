' Drives a WPF screen that checks assets against a register one office at a time. The user picks
' city, location, building, floor and office from cascading combo boxes, each filled through
' clsData from the choices above it, then presses Start Scanning to lock that location in place.
' Pressing Enter on an asset number looks the asset up through clsData. The asset then goes to a
' relocate or excess dialog, or its details and status are shown and, if asked, it is reconciled
' at once. Reconcile and save also go through clsData and then reload the four status lists, whose
' entries can be picked to show and edit a record; one spoken phrase moves focus to the
' description box.
Imports System.Speech.Synthesis
Imports System.Speech.Recognition
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Public Class AssetVerification
    ''' <summary>
    ''' Status rows loaded once in PopulateData; ShowStatus looks a status up here by cID to get its
    ''' name and colour.
    ''' </summary>
    Private _Statuses As New List(Of Bas_Status)
    ''' <summary>
    ''' Kept in a field so the recognizer and its SpeechRecognized handler live as long as the
    ''' window, not just the Loaded handler.
    ''' </summary>
    Private _sr As SpeechRecognizer
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' PopulateData must run before any scan, because ShowStatus reads the status list it fills.
    ''' RefreshStatus then puts the screen in its idle "Ready" state.
    ''' </summary>
    Private Sub AssetVerification_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        PopulateData()
        RefreshStatus()
        _sr = New SpeechRecognizer
        ' The grammar holds exactly one phrase, so this is the only text the recognizer can report
        ' to SR_SpeechRecognized.
        _sr.LoadGrammar(New Grammar(New GrammarBuilder("Listen to Description")))
        AddHandler _sr.SpeechRecognized, AddressOf SR_SpeechRecognized
    End Sub
#Region "Data Population"
    ''' <summary>
    ''' Fills the top level of the location cascade and caches the status table; the lower combo
    ''' boxes stay empty until a city is chosen.
    ''' </summary>
    Private Sub PopulateData()
        Dim ErrorMsg As String = String.Empty
        Dim objData As New clsData
        Dim vCitys As List(Of String) = objData.GetCities(ErrorMsg)

        For Each city As String In vCitys
            Me.cboCity.Items.Add(city)
        Next

        _Statuses = objData.GetStatuses()
    End Sub
    ''' <summary>
    ''' Each level of the cascade reloads the next level from clsData, using every selection above
    ''' it as the key.
    ''' </summary>
    Private Sub cboCity_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboCity.SelectionChanged
        If cboCity.SelectedItem.ToString <> String.Empty Then
            Dim ErrorMsg As String = String.Empty
            Dim objData As New clsData
            Dim vLocations As List(Of String) = objData.GetLocations(cboCity.SelectedItem.ToString, ErrorMsg)
            ' Clearing the child's items drops its selection and raises its SelectionChanged with
            ' no item. That is why the lower handlers return early when SelectedItem is Nothing.
            cboLocation.Items.Clear()

            For Each location As String In vLocations
                Me.cboLocation.Items.Add(location)
            Next

        End If
    End Sub
    Private Sub cboLocation_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboLocation.SelectionChanged
        If cboLocation.SelectedItem Is Nothing Then
            Return
        End If

        If cboLocation.SelectedItem.ToString <> String.Empty Then
            Dim ErrorMsg As String = String.Empty
            Dim objData As New clsData
            ' The city is read again here, so the buildings depend on both the city and the
            ' location selections.
            Dim vBuildings As List(Of String) = objData.GetBuildings(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, ErrorMsg)
            cboBuilding.Items.Clear()

            For Each building As String In vBuildings
                Me.cboBuilding.Items.Add(building)
            Next

        End If
    End Sub
    Private Sub cboBuilding_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboBuilding.SelectionChanged
        If cboBuilding.SelectedItem Is Nothing Then
            Return
        End If

        If cboBuilding.SelectedItem.ToString <> String.Empty Then
            Dim ErrorMsg As String = String.Empty
            Dim objData As New clsData
            ' The floor query is keyed by city, location and building together.
            Dim vFloors As List(Of String) = objData.GetFloors(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, ErrorMsg)
            cboFloor.Items.Clear()

            For Each floor As String In vFloors
                Me.cboFloor.Items.Add(floor)
            Next

        End If
    End Sub
  
    Private Sub cboFloor_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboFloor.SelectionChanged
        If cboFloor.SelectedItem Is Nothing Then
            Return
        End If

        If cboFloor.SelectedItem.ToString <> String.Empty Then
            Dim ErrorMsg As String = String.Empty
            Dim objData As New clsData
            ' The office query needs all four selections above it.
            Dim vOffice As List(Of String) = objData.GetOffice(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, ErrorMsg)
            cboOffice.Items.Clear()

            For Each office As String In vOffice
                Me.cboOffice.Items.Add(office)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Choosing an office refills the major category list, which both the display and the save path
    ''' use.
    ''' </summary>
    Private Sub cboOffice_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboOffice.SelectionChanged
        If cboOffice.SelectedItem = Nothing Then
            Return
        End If

        If cboOffice.SelectedItem.ToString <> String.Empty Then
            cboMajorCategory.Items.Clear()
            Using ctx As New NorleTixsEntities
                Dim vCity As String = cboCity.SelectedItem.ToString
                Dim vLoc As String = cboLocation.SelectedItem.ToString
                Dim vBld As String = cboBuilding.SelectedItem.ToString
                Dim vFlo As String = cboFloor.SelectedItem.ToString
                Dim vOff As String = cboOffice.SelectedItem.ToString


                ' Distinct major categories from every register row, not only this office; empty
                ' strings are skipped below.
                Dim ListMajor As IQueryable(Of String) = (From o In ctx.NorleTixRegisters
                                                          Select o.MajorCategory).Distinct
                For Each item As String In ListMajor
                    If item <> String.Empty Then
                        cboMajorCategory.Items.Add(item)
                    End If
                Next
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Also raised when major is set from a record (ShowValues, a scan) or reset by
    ''' EmptyDisplayControls. So the minor list always matches the major now selected.
    ''' </summary>
    Private Sub cboMajor_SelectionChanged(sender As Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboMajorCategory.SelectionChanged
        ' Cleared before the Nothing check, so deselecting the major also empties the minor list.
        Me.cboMinorCategory.Items.Clear()


        If cboMajorCategory.SelectedItem Is Nothing Then
            Return
        End If

        If cboMajorCategory.SelectedItem.ToString <> String.Empty Then
            Using ctx As New NorleTixsEntities
                Dim vCity As String = cboCity.SelectedItem.ToString
                Dim vLoc As String = cboLocation.SelectedItem.ToString
                Dim vBld As String = cboBuilding.SelectedItem.ToString
                Dim vFlo As String = cboFloor.SelectedItem.ToString
                Dim vOff As String = cboOffice.SelectedItem.ToString

                Dim vMajor As String = cboMajorCategory.SelectedItem.ToString

                ' Unlike the major list, empty minor categories are not filtered out here.
                Dim ListMinor As IQueryable(Of String) = (From o In ctx.NorleTixRegisters
                                                          Where o.MajorCategory = vMajor
                                                          Select o.MinorCategory).Distinct
                For Each item As String In ListMinor
                    cboMinorCategory.Items.Add(item)
                Next
            End Using
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Enter runs the scan. The location must be complete (asset number not yet required), scanning
    ''' must be started, and the box must not be empty. The entry is then checked as a tag number
    ''' first and as an asset number after.
    ''' </summary>
    Private Sub txtAssetNumber_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles txtAssetNumber.KeyDown
        If e.Key = Key.Enter Then
            If Not VerifyRequiredFieldToReconsile(True) Then
                Exit Sub
            End If

            ' Scanning state lives only in the button caption, so this text must match the
            ' captions set in btnStart_Click exactly.
            If btnStart.Content = "Start Scanning" Then
                MessageBox.Show("Press Start Scanning to proceed further")
                Exit Sub
            End If

            If txtAssetNumber.Text <> String.Empty Then
                ' Action buttons stay disabled from here on; only ShowStatus for status 1, or
                ' RefreshStatus, turns them back on.
                ChangeControlStatus(False)
                Using ctx As New NorleTixsEntities
                    ' If the typed value is a known tag number, the user is told which asset
                    ' number replaces it, and nothing further is looked up.
                    If (From o In ctx.NorleTixRegisters
                        Where o.TagNumber = txtAssetNumber.Text).Count > 0 Then
                        Dim TagRecord As NorleTixRegister = (From o In ctx.NorleTixRegisters
                                                             Where o.TagNumber = txtAssetNumber.Text).First
                        Dim ReplaceMsg As String = String.Format("Replace Barcode ({0}) with ({1})", TagRecord.TagNumber, TagRecord.AssetNo)
                        MessageBox.Show(ReplaceMsg)
                        Exit Sub
                    End If
                End Using

                Dim ErrMes As String = String.Empty
                ' Rec carries the typed asset number and the current location into GetAssetInfo,
                ' which fills it with the stored fields read below and puts any markers into
                ' ErrMes.
                Dim Rec As New NorleTixRegister
                Rec.AssetNo = txtAssetNumber.Text
                Rec.Emirates = cboCity.SelectedItem.ToString
                Rec.Area = cboLocation.SelectedItem.ToString
                Rec.Building = cboBuilding.SelectedItem.ToString
                Rec.Floor = cboFloor.SelectedItem.ToString
                Rec.OfficeNumber = cboOffice.SelectedItem.ToString

                Dim objdata As New clsData
                Dim bFound As Boolean = objdata.GetAssetInfo(Rec, ErrMes)
                ' The marker branches are tested before the plain found case and each returns
                ' early. So an asset flagged xxx5xxx or xxx4xxx never reaches the normal display
                ' or auto-reconcile.
                If bFound AndAlso ErrMes.Contains("xxx5xxx") Then
                    Dim ShowRecord As Boolean = False
                    Using ctx As New NorleTixsEntities
                        Dim ItemExist As Integer = (From o In ctx.NorleTixRegisters
                                                    Where o.TagNumber = txtAssetNumber.Text).Count
                        ' When the value also matches a tag, the dialog gets it as TagNumber with
                        ' AssetNo cleared, and the third argument is True.
                        If ItemExist > 0 Then
                            Rec.TagNumber = txtAssetNumber.Text
                            Rec.AssetNo = String.Empty
                            ShowRecord = True
                        End If

                    End Using
                    ' The dialog is modal, so the form is cleared and refocused only after it
                    ' closes, ready for the next scan.
                    Dim ifrm As New ShowAssetRecord(ShowAssetRecord.ShowType.Relocate, Rec, ShowRecord)
                    ifrm.ShowDialog()
                    EmptyDisplayControls()
                    txtAssetNumber.Focus()
                    Return
                ElseIf bFound AndAlso ErrMes.Contains("xxx4xxx") Then
                    Using ctx As New NorleTixsEntities
                        Dim vAsset As String = Rec.AssetNo

                        ' Fills the excess dialog from the first row in ReconsileNorleTixRegisters
                        ' with this asset number. If there is no row, Rec keeps only what
                        ' GetAssetInfo gave it.
                        Dim RecReconsile As ReconsileNorleTixRegister = (From o In ctx.ReconsileNorleTixRegisters
                                                                         Where o.AssetNo = vAsset).FirstOrDefault
                        If RecReconsile IsNot Nothing Then
                            Rec.BookType = RecReconsile.BookType
                            Rec.Description = RecReconsile.Description
                            Rec.MajorCategory = RecReconsile.MajorCategory
                            Rec.MinorCategory = RecReconsile.MinorCategory
                            Rec.SerialNumber = RecReconsile.SerialNumber
                            Rec.TagNumber = RecReconsile.TagNumber
                        End If
                    End Using

                    Dim ifrm As New ShowAssetRecord(ShowAssetRecord.ShowType.Excess, Rec, False)
                    ifrm.ShowDialog()
                    EmptyDisplayControls()
                    txtAssetNumber.Focus()
                    Return
                End If

                If bFound Then
                    txtTagNumber.Text = Rec.TagNumber
                    txtSerialNumber.Text = Rec.SerialNumber
                    ' Major is set before minor: its SelectionChanged refills the minor list, and
                    ' only then can the minor value match an item.
                    cboMajorCategory.SelectedValue = Rec.MajorCategory
                    cboMinorCategory.SelectedValue = Rec.MinorCategory
                    txtDescription.Text = Rec.Description
                    txtBookType.Text = Rec.BookType
                    ' The box is overwritten with the stored asset number, which is the value
                    ' btnReconsile_Click then sends to ReconsileAsset.
                    txtAssetNumber.Text = Rec.AssetNo
                    txtID.Text = Rec.cID

                    Dim bRep As Boolean = False
                    If bFound AndAlso ErrMes.Contains("xxx9xxx") Then
                        bRep = True
                        MessageBox.Show("Barcode need to be replaced")
                    End If
                    ' Shows the status colour and name, with the replace-barcode banner when the
                    ' xxx9xxx marker was present.
                    ShowStatus(Rec.Status, bRep)
                    ' For status 2 the stored reconcile date is shown. A null date gives an empty
                    ' message, because an empty Date? converts to an empty string.
                    If Rec.Status = 2 Then
                        Using ctx As New NorleTixsEntities
                            Dim recRec As NorleTixRegister = (From o In ctx.NorleTixRegisters
                                                              Where o.cID = Rec.cID).FirstOrDefault
                            If recRec IsNot Nothing Then
                                Dim DtRep As Date? = recRec.DateReconsile
                                MessageBox.Show(DtRep.ToString)
                            End If
                        End Using
                    End If

                    'Reconsile the asset
                    If chkAuto.IsChecked Then
                        ' Auto mode reconciles at once with no event arguments. The handler checks
                        ' the location and asset number again before it calls clsData.
                        btnReconsile_Click(Nothing, Nothing)
                    Else
                        ' Computer hardware sends focus to the serial number. Enter there moves on
                        ' to the reconcile button (see txtSerialNumber_KeyDown).
                        If cboMajorCategory.SelectedValue = "COMPUTER H/W" Then
                            Me.txtSerialNumber.Focus()
                        Else
                            btnReconsile.Focus()
                        End If
                    End If

                Else
                    ' The lookup failed; ErrMes holds its error.
                    MessageBox.Show(ErrMes)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints the status banner from the cached status table. An unknown status code leaves the old
    ''' banner text and colour in place.
    ''' </summary>
    Private Sub ShowStatus(Status As Integer, showReplace As Boolean)
        lblStatus.Visibility = Windows.Visibility.Visible
        Dim ReconsileStatus As Bas_Status = Me._Statuses.Where(Function(o) o.cID = Status).FirstOrDefault
        If ReconsileStatus IsNot Nothing Then
            lblStatus.Content = ReconsileStatus.StatusName
            Dim R, G, B As String
            ' StatusColor must hold at least three comma-separated numbers from 0 to 255, such as
            ' "255,165,0" giving R=255, G=165, B=0. Fewer parts throw when indexed, and a value
            ' over 255 fails the Byte conversion.
            R = ReconsileStatus.StatusColor.Split(",")(0)
            G = ReconsileStatus.StatusColor.Split(",")(1)
            B = ReconsileStatus.StatusColor.Split(",")(2)
            brdStatus.Background = New SolidColorBrush(Color.FromRgb(R, G, B))
        End If
        If showReplace Then
            lblReplace.Visibility = Windows.Visibility.Visible
            BrdReplace.Visibility = Windows.Visibility.Visible
        Else
            lblReplace.Visibility = Windows.Visibility.Hidden
            BrdReplace.Visibility = Windows.Visibility.Hidden
        End If
        ' Only status 1 turns reconcile, modify and remarks back on after the scan disabled them.
        ' Any other status leaves them off.
        Select Case Status
            Case 1
                btnReconsile.IsEnabled = True
                btnModifyInfo.IsEnabled = True
                Me.txtRemarks.IsEnabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Turns the five record actions on or off together: RefreshStatus passes True and a scan
    ''' passes False.
    ''' </summary>
    Private Sub ChangeControlStatus(status As Boolean)
        btnModifyInfo.IsEnabled = status
        btnPrintLabel.IsEnabled = status
        btnReconsile.IsEnabled = status
        btnSave.IsEnabled = status
        txtRemarks.IsEnabled = status
    End Sub
    ''' <summary>
    ''' Clears the record fields but not the location, remarks or status banner. Minor is reset
    ''' before major, and resetting major clears the minor list anyway.
    ''' </summary>
    Private Sub EmptyDisplayControls()

        txtTagNumber.Text = String.Empty
        txtSerialNumber.Text = String.Empty
        Me.cboMinorCategory.SelectedIndex = -1
        cboMajorCategory.SelectedIndex = -1
        txtDescription.Text = String.Empty
        txtBookType.Text = String.Empty
        txtAssetNumber.Text = String.Empty
        txtID.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Called by the button and by auto mode. The reports are reloaded whether or not the reconcile
    ''' worked, and the form is cleared only on success.
    ''' </summary>
    Private Sub btnReconsile_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnReconsile.Click
        ' False here also requires an asset number, unlike the report and scan checks.
        If Not VerifyRequiredFieldToReconsile(False) Then
            Return
        End If
        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        Dim Success As Boolean = objData.ReconsileAsset(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, _
                                                        cboOffice.SelectedItem.ToString, txtAssetNumber.Text, txtRemarks.Text, ErrorMsg)
        RefreshReports()
        If Not Success Then
            MessageBox.Show(ErrorMsg)
        Else
            EmptyDisplayControls()
            txtAssetNumber.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reports the first missing field in the order city, location, building, floor, office,
    ''' checking for no selection before empty text. IsForReport=True skips the asset number check.
    ''' </summary>
    Private Function VerifyRequiredFieldToReconsile(IsForReport As Boolean) As Boolean
        VerifyRequiredFieldToReconsile = False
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
        If Not IsForReport Then
            If txtAssetNumber.Text = String.Empty Then
                MessageBox.Show("Asset Number is required")
                Return False
            End If
        End If
        VerifyRequiredFieldToReconsile = True
    End Function
    Private Sub SetInputFocus()
        txtAssetNumber.Focus()
    End Sub
    Private Sub btnClear_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnClear.Click
        RefreshStatus()
    End Sub
    Private Sub RefreshStatus()
        ChangeControlStatus(True)
        EmptyDisplayControls()
        SetInputFocus()
        lblStatus.Content = "Ready"
        brdStatus.Background = New SolidColorBrush(Colors.WhiteSmoke)
    End Sub
    ''' <summary>
    ''' Editing only turns on Save and tints the two editable boxes; the values are read back from
    ''' the controls in btnSave_Click.
    ''' </summary>
    Private Sub btnModifyInfo_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnModifyInfo.Click
        SetMode(True)
    End Sub
    ''' <summary>
    ''' True enables Save and tints the editable fields WhiteSmoke. False disables Save and sets
    ''' them back to White.
    ''' </summary>
    Private Sub SetMode(IsEditing As Boolean)
        If IsEditing Then
            btnSave.IsEnabled = True
            SetEditObjectBackGroundColor(Brushes.WhiteSmoke)
        Else
            btnSave.IsEnabled = False
            SetEditObjectBackGroundColor(Brushes.White)
        End If
    End Sub
    Private Sub SetEditObjectBackGroundColor(cColor As Brush)
        txtDescription.Background = cColor
        txtSerialNumber.Background = cColor
    End Sub
    ''' <summary>
    ''' Needs a record ID, which is set by a scan (txtID) or by picking a list entry in ShowValues.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnSave.Click
        If txtID.Text = String.Empty Then
            MessageBox.Show("No record selected")
            Exit Sub
        End If
        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        ' A category box with no selection (a blank category, or one not in the list) gives an
        ' empty string.
        Dim Success As Boolean = objData.UpdateAssetInfo(Convert.ToString(cboMajorCategory.SelectedItem), Convert.ToString(cboMinorCategory.SelectedItem), txtDescription.Text, txtSerialNumber.Text, txtID.Text, ErrorMsg)
        RefreshReports()
        If Not Success Then
            MessageBox.Show(ErrorMsg)
        Else
            SetMode(False)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the remaining, found, relocated and total lists in that order. Each one repeats the
    ''' location check, so with an incomplete location each shows its own message.
    ''' </summary>
    Private Sub RefreshReports()
        btnLoadRemainingRecords_Click(Nothing, Nothing)
        btnLoadRecordsFound_Click(Nothing, Nothing)
        btnLoadRecordsRelocated_Click(Nothing, Nothing)
        btnLoadTotalRecords_Click(Nothing, Nothing)
    End Sub
 
    ''' <summary>
    ''' The list and count are reset before the check, so a failed check shows an empty list with
    ''' "Total()" and not stale entries.
    ''' </summary>
    Private Sub btnLoadTotalRecords_Click(sender As Object, e As RoutedEventArgs) Handles btnLoadTotalRecords.Click
        Me.lstAssetTotal.Items.Clear()
        Me.lblTotalCount.Content = "Total()"
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If

        '1 remaining
        '2 found
        '3 adition
        '4 excess
        '5 relocated

        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        ' Status 0 fills the total list; the other loaders pass 1, 2 and 5.
        Dim lstAssets As List(Of NorleTixRegister) = objData.GetAssetsList(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, cboOffice.SelectedItem.ToString, 0, ErrorMsg)
        For Each Asst As NorleTixRegister In lstAssets
            Dim Label1 As New Label
            ' An asset numbered A123 shows as "Asset Number", a tab, then "(A123)". The record
            ' itself rides in Tag for ShowValues.
            Label1.Content = String.Format("Asset Number{1}({0})", Asst.AssetNo, vbTab)
            Label1.Tag = Asst
            Me.lstAssetTotal.Items.Add(Label1)
        Next
        lblTotalCount.Content = String.Format("Total({0})", lstAssets.Count)

    End Sub
    ''' <summary>
    ''' Selects the list entry whose text contains the search text. The loop does not stop at a
    ''' match, so the last matching entry wins: with "(A12)" then "(A123)", searching "A12" selects
    ''' "(A123)".
    ''' </summary>
    Private Sub txtFindAssetTotal_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFindAssetTotal.KeyDown
        If e.Key = Key.Enter Then
            If txtFindAssetTotal.Text.Count > 0 Then
                For Each data In lstAssetTotal.Items
                    Dim objLabel As Label = TryCast(data, Label)
                    If objLabel IsNot Nothing Then
                        If objLabel.Content.contains(txtFindAssetTotal.Text) Then
                            lstAssetTotal.SelectedItem = data
                        End If
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same search as the total list: a substring match on the label text, and the last match wins.
    ''' </summary>
    Private Sub txtFindAssetFound_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAssetFound.KeyDown
        If e.Key = Key.Enter Then
            If txtAssetFound.Text.Count > 0 Then
                For Each data In lstAssetFound.Items
                    Dim objLabel As Label = TryCast(data, Label)
                    If objLabel IsNot Nothing Then
                        If objLabel.Content.contains(txtAssetFound.Text) Then
                            lstAssetFound.SelectedItem = data
                        End If
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same search, applied to the remaining list.
    ''' </summary>
    Private Sub txtFindAssetRemaining_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAssetRemaining.KeyDown
        If e.Key = Key.Enter Then
            If txtAssetRemaining.Text.Count > 0 Then
                For Each data In lstAssetRemaining.Items
                    Dim objLabel As Label = TryCast(data, Label)
                    If objLabel IsNot Nothing Then
                        If objLabel.Content.contains(txtAssetRemaining.Text) Then
                            lstAssetRemaining.SelectedItem = data
                        End If
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picking an entry fills the form from the record stored in the label's Tag and puts the form
    ''' in edit mode.
    ''' </summary>
    Private Sub lstAssetTotal_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles lstAssetTotal.SelectionChanged

        EmptyDisplayControls()
        SetMode(True)
        If lstAssetTotal.SelectedItem IsNot Nothing Then
            Dim vData As Label = TryCast(lstAssetTotal.SelectedItem, Label)
            If vData IsNot Nothing Then
                ShowValues(CType(vData.Tag, NorleTixRegister))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the total list; mode and clearing run in the other order, which gives the same end
    ''' state.
    ''' </summary>
    Private Sub lstAssetFound_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles lstAssetFound.SelectionChanged

        SetMode(True)
        EmptyDisplayControls()
        If lstAssetFound.SelectedItem IsNot Nothing Then
            Dim vData As Label = TryCast(lstAssetFound.SelectedItem, Label)
            If vData IsNot Nothing Then
                ShowValues(CType(vData.Tag, NorleTixRegister))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the total list.
    ''' </summary>
    Private Sub lstAssetRemaining_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles lstAssetRemaining.SelectionChanged

        SetMode(True)
        EmptyDisplayControls()
        If lstAssetRemaining.SelectedItem IsNot Nothing Then
            Dim vData As Label = TryCast(lstAssetRemaining.SelectedItem, Label)
            If vData IsNot Nothing Then
                ShowValues(CType(vData.Tag, NorleTixRegister))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets txtID, which btnSave_Click needs, and loads remarks, which EmptyDisplayControls leaves
    ''' alone. Major is set before minor so the minor list is refilled first.
    ''' </summary>
    Private Sub ShowValues(Rec As NorleTixRegister)
        txtAssetNumber.Text = Rec.AssetNo
        txtBookType.Text = Rec.BookType
        txtDescription.Text = Rec.Description
        txtID.Text = Rec.cID
        cboMajorCategory.SelectedItem = Rec.MajorCategory
        cboMinorCategory.SelectedItem = Rec.MinorCategory
        txtRemarks.Text = Rec.ReconsileRemarks
        txtTagNumber.Text = Rec.TagNumber
        txtSerialNumber.Text = Rec.SerialNumber
    End Sub
    ''' <summary>
    ''' Same pattern as the total list, with status 1.
    ''' </summary>
    Private Sub btnLoadRemainingRecords_Click(sender As Object, e As RoutedEventArgs) Handles btnLoadRemainingRecords.Click
        Me.lstAssetRemaining.Items.Clear()
        Me.lblRemainingCount.Content = "Total()"
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If

        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        Dim lstAssets As List(Of NorleTixRegister) = objData.GetAssetsList(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, cboOffice.SelectedItem.ToString, 1, ErrorMsg)
        For Each Asst As NorleTixRegister In lstAssets
            Dim Label1 As New Label
            Label1.Content = String.Format("Asset Number{1}({0})", Asst.AssetNo, vbTab)
            Label1.Tag = Asst
            Me.lstAssetRemaining.Items.Add(Label1)
        Next
        lblRemainingCount.Content = String.Format("Total({0})", lstAssets.Count)

    End Sub
    ''' <summary>
    ''' Same pattern, with status 2.
    ''' </summary>
    Private Sub btnLoadRecordsFound_Click(sender As Object, e As RoutedEventArgs) Handles btnLoadRecordsFound.Click
        Me.lstAssetFound.Items.Clear()
        Me.lblFoundCount.Content = "Total()"
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If

        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        Dim lstAssets As List(Of NorleTixRegister) = objData.GetAssetsList(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, cboOffice.SelectedItem.ToString, 2, ErrorMsg)
        For Each Asst As NorleTixRegister In lstAssets
            Dim Label1 As New Label
            Label1.Content = String.Format("Asset Number{1}({0})", Asst.AssetNo, vbTab)
            Label1.Tag = Asst
            Me.lstAssetFound.Items.Add(Label1)
        Next
        lblFoundCount.Content = String.Format("Total({0})", lstAssets.Count)
    End Sub
    ''' <summary>
    ''' Same pattern, with status 5.
    ''' </summary>
    Private Sub btnLoadRecordsRelocated_Click(sender As Object, e As RoutedEventArgs) Handles btnLoadRecordsRelocated.Click
        Me.lstAssetRelocated.Items.Clear()
        Me.lblRelocatedCount.Content = "Total()"
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If

        Dim objData As New clsData
        Dim ErrorMsg As String = String.Empty

        Dim lstAssets As List(Of NorleTixRegister) = objData.GetAssetsList(cboCity.SelectedItem.ToString, cboLocation.SelectedItem.ToString, cboBuilding.SelectedItem.ToString, cboFloor.SelectedItem.ToString, cboOffice.SelectedItem.ToString, 5, ErrorMsg)
        For Each Asst As NorleTixRegister In lstAssets
            Dim Label1 As New Label
            Label1.Content = String.Format("Asset Number{1}({0})", Asst.AssetNo, vbTab)
            Label1.Tag = Asst
            Me.lstAssetRelocated.Items.Add(Label1)
        Next
        lblRelocatedCount.Content = String.Format("Total({0})", lstAssets.Count)
    End Sub
    Private Sub txtTagNumber_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtTagNumber.TextChanged

    End Sub
    Private Sub txtAssetNumber_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtAssetNumber.TextChanged

    End Sub

#Region "Code For Speech Recognizer"
    Private Sub SR_SpeechRecognized(sender As Object, e As SpeechRecognizedEventArgs)
        ' The check is repeated even though the grammar allows only this phrase.
        If e.Result.Text = "Listen to Description" Then
            txtDescription.Focus()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Toggles scanning by the button caption. Starting locks all five location boxes so every scan
    ''' uses the same office; stopping unlocks them and clears the record fields.
    ''' </summary>
    Private Sub btnStart_Click(sender As Object, e As RoutedEventArgs) Handles btnStart.Click
        If Not VerifyRequiredFieldToReconsile(True) Then
            Exit Sub
        End If
        If btnStart.Content = "Start Scanning" Then
            cboBuilding.IsEnabled = False
            cboCity.IsEnabled = False
            cboFloor.IsEnabled = False
            cboLocation.IsEnabled = False
            cboOffice.IsEnabled = False
            btnStart.Content = "Stop Scanning"
        Else
            cboBuilding.IsEnabled = True
            cboCity.IsEnabled = True
            cboFloor.IsEnabled = True
            cboLocation.IsEnabled = True
            cboOffice.IsEnabled = True
            btnStart.Content = "Start Scanning"
            EmptyDisplayControls()
        End If
    End Sub
    ''' <summary>
    ''' Enter after the serial number moves to the reconcile button, the next step for hardware
    ''' assets after a scan.
    ''' </summary>
    Private Sub txtSerialNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialNumber.KeyDown
        If e.Key = Key.Enter Then
            btnReconsile.Focus()
        End If
    End Sub
End Class
