' Shows one asset register record in a WPF window and lets the user file it either as a relocation
' or as an excess entry, depending on the mode passed to the constructor. The constructor stores
' the record, the mode and the replace-barcode flag, and it loads the status list. The Loaded
' handler then enables at most one action button and calls the matching ShowRecord routine. That
' routine clears the form, copies the record into it, fills the category combos and colours the
' status badge. Both buttons build a new ReconsileNorleTixRegister row from the form contents at
' click time, and the relocate path also marks the existing register row. Each entity query or
' save here opens its own NorleTixsEntities context inside a Using block.
Imports System.Data.Entity.Core.Objects
Imports System.Windows
Imports System.Windows.Controls

Public Class ShowAssetRecord

    ''' <summary>
    ''' Lookup table that ShowStatus uses to map a status id to a name and colour; the constructor
    ''' replaces this empty list.
    ''' </summary>
    Private _Statuses As List(Of Bas_Status) = New List(Of Bas_Status)
    ''' <summary>
    ''' When true, ShowStatus reveals the replace label and border, and the relocate view also shows
    ''' a message box first.
    ''' </summary>
    Private _ReplaceBarcode As Boolean = False
    
    ''' <summary>
    ''' InitializeComponent must run before the named controls are touched. The fields set here are
    ''' only read later by the Loaded handler, and the statuses are loaded once and reused by every
    ''' ShowStatus call.
    ''' </summary>
    Public Sub New(ShowType As ShowType, Rec As NorleTixRegister, isReplaceBarcode As Boolean)

        InitializeComponent()
        _ShowType = ShowType
        _Rec = Rec
        _ReplaceBarcode = isReplaceBarcode
        Dim objDB As clsData = New clsData
        _Statuses = objDB.GetStatuses()
        objDB = Nothing

    End Sub

    ''' <summary>
    ''' Picks the branch in the Loaded handler: Relocate enables only the relocate button, Excess
    ''' only the excess button, and ShowOnly neither.
    ''' </summary>
    Public Enum ShowType
        Relocate = 0
        ShowOnly
        Excess
    End Enum

    Private _ShowType As ShowType
    Private _Rec As NorleTixRegister = Nothing
    Private Sub ShowAssetRecord_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        txtShowInfo.Text = String.Empty
        ' The buttons are enabled before the ShowRecord call because the Relocate and Excess
        ' routines read IsEnabled to decide which button gets focus.
        Select Case _ShowType
            Case ShowType.Relocate
                btnExcess.IsEnabled = False
                btnRelocate.IsEnabled = True
                ShowRecord_Relocate()


            Case ShowType.Excess
                btnExcess.IsEnabled = True
                btnRelocate.IsEnabled = False
                ShowRecord_Excess()

            Case ShowType.ShowOnly
                btnExcess.IsEnabled = False
                btnRelocate.IsEnabled = False
                ShowRecord_ShowOnly()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the major combo with the distinct MajorCategory values across all register rows, with
    ''' Distinct running in the database query. VB string comparison treats Nothing as equal to
    ''' String.Empty, so null and empty categories are both skipped. Items are appended to whatever
    ''' the combo already holds.
    ''' </summary>
    Private Sub populateCombo()
        Using entity = New NorleTixsEntities
            


            For Each item In (From o In entity.NorleTixRegisters Select o.MajorCategory).Distinct

                If item <> String.Empty Then
                    cboMajorCategory.Items.Add(item)
                End If
                

                
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Resetting the major combo to index -1 raises SelectionChanged, whose handler clears the
    ''' minor combo and stops on the null selection.
    ''' </summary>
    Private Sub EmptyField()

        Me.txtAssetNumber.Text = String.Empty
        Me.txtBookType.Text = String.Empty
        Me.txtBuilding.Text = String.Empty
        Me.txtDescription.Text = String.Empty
        Me.txtemirates.Text = String.Empty
        Me.txtFloor.Text = String.Empty
        Me.txtLocation.Text = String.Empty
        Me.cboMinorCategory.SelectedIndex = -1
        Me.cboMajorCategory.SelectedIndex = -1
        Me.txtOfficeNo.Text = String.Empty
        Me.txtRemarks.Text = String.Empty
        Me.txtSerialNumber.Text = String.Empty
        Me.txtTagNumber.Text = String.Empty
        Me.txtid.Text = String.Empty
    End Sub

    Private Sub ShowRecord_Relocate()
        EmptyField()
        ' A null record leaves the form blank, with the default title and no status shown.
        If _rec IsNot Nothing Then
            Me.Title = "Asset already registered under below information"
            Me.txtid.Text = _rec.cID
            Me.txtAssetNumber.Text = _rec.AssetNo
            Me.txtBookType.Text = _rec.BookType
            Me.txtBuilding.Text = _rec.Building
            Me.txtDescription.Text = _rec.Description
            Me.txtemirates.Text = _rec.Emirates
            Me.txtFloor.Text = _rec.Floor
            Me.txtLocation.Text = _rec.Area
            Me.txtOfficeNo.Text = _rec.OfficeNumber
            ' The major combo must be populated before its SelectedItem is assigned below, because
            ' SelectedItem only takes a value already among the items; otherwise the selection
            ' stays empty.
            populateCombo()
            Me.txtRemarks.Text = _rec.ReconsileRemarks
            Me.txtSerialNumber.Text = _rec.SerialNumber
            Me.txtTagNumber.Text = _rec.TagNumber
            Me.cboMajorCategory.SelectedItem = _rec.MajorCategory
            ' This must follow the major assignment. Setting the major SelectedItem raises
            ' SelectionChanged, which reloads the minor items for that category, so the minor
            ' value can only match afterwards.
            Me.cboMinorCategory.SelectedItem = _rec.MinorCategory
            If _ReplaceBarcode Then
                MessageBox.Show("Barcode need to replace")
            End If
            ' Shows the record's own status id, and the replace flag drives the extra badge.
            Me.ShowStatus(_rec.Status, _ReplaceBarcode)
            ' For status 2, the info box shows the location of the first stored register row with
            ' this AssetNo, read fresh from the database. The output is AssetNo(...),
            ' Emirates(...) through DateTime(...) with the DateReconsile value, and {0} puts a
            ' vbCrLf between the parts.
            If _Rec.Status = 2 Then
                Using entity = New NorleTixsEntities
                    Dim OldLocation = (From o In entity.NorleTixRegisters Where o.AssetNo = _Rec.AssetNo).FirstOrDefault
                    If OldLocation IsNot Nothing Then
                        Dim info As String = String.Format("AssetNo({1}){0}Emirates({2}){0}Area({3}){0}Building({4}){0}Floor({5}){0}OfficeNo({6}){0}DateTime({7})",
                                                            vbCrLf,
                                                            OldLocation.AssetNo,
                                                            OldLocation.Emirates,
                                                            OldLocation.Area,
                                                            OldLocation.Building,
                                                            OldLocation.Floor,
                                                            OldLocation.OfficeNumber,
                                                            OldLocation.DateReconsile)
                        ' The text is assigned rather than appended, since Loaded cleared the box
                        ' and only one row is shown.
                        txtShowInfo.Text = info

                    End If
                End Using

            End If
            ' For status 5, the history comes from the pending ReconsileNorleTixRegisters rows for
            ' this AssetNo, one after another.
            If _Rec.Status = 5 Then
                Using entity = New NorleTixsEntities
                    Dim pendings = From o In entity.ReconsileNorleTixRegisters Where o.AssetNo = _Rec.AssetNo
                    For Each item In pendings
                        Dim info As String = String.Format("AssetNo({1}){0}Emirates({2}){0}Area({3}){0}Building({4}){0}Floor({5}){0}OfficeNo({6}){0}DateTime({7})",
                                                            vbCrLf,
                                                            item.AssetNo,
                                                            item.Emirates,
                                                            item.Area,
                                                            item.Building,
                                                            item.Floor,
                                                            item.OfficeNumber,
                                                            item.ActionTimeStamp)
                        ' Each row's block ends with a line break so the next block starts on its
                        ' own line; with no matching rows the box stays empty.
                        txtShowInfo.Text &= info & vbCrLf

                    Next
                End Using

            End If
            ' Items were added directly with no SelectedValuePath, so SelectedValue is the
            ' selected string itself. For this category, focus goes to the serial number field,
            ' and pressing Enter there moves focus on to the enabled button.
            If cboMajorCategory.SelectedValue = "COMPUTER H/W" Then
                Me.txtSerialNumber.Focus()
            Else
                If btnExcess.IsEnabled Then
                    btnExcess.Focus()
                End If
                If btnRelocate.IsEnabled Then
                    Me.btnRelocate.Focus()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Fills the form like the relocate view but sets the id box to 0, which btnExcess_Click saves
    ''' as RefNumber 0. It shows status 4 regardless of the record's own status, which is the same
    ''' value the excess save writes.
    ''' </summary>
    Private Sub ShowRecord_Excess()
        EmptyField()
        If _rec IsNot Nothing Then
            Me.Title = "Asset not found, you can save info as Excess"
            Me.txtid.Text = 0
            Me.txtAssetNumber.Text = _rec.AssetNo
            Me.txtBookType.Text = _rec.BookType
            Me.txtBuilding.Text = _rec.Building
            Me.txtDescription.Text = _rec.Description
            Me.txtemirates.Text = _rec.Emirates
            Me.txtFloor.Text = _rec.Floor
            Me.txtLocation.Text = _rec.Area
            Me.txtOfficeNo.Text = _rec.OfficeNumber

            populateCombo()

            Me.txtRemarks.Text = _rec.ReconsileRemarks
            Me.txtSerialNumber.Text = _rec.SerialNumber
            Me.txtTagNumber.Text = _rec.TagNumber
            Me.cboMajorCategory.SelectedItem = _rec.MajorCategory
            Me.cboMinorCategory.SelectedItem = _rec.MinorCategory
            Me.ShowStatus(4, _ReplaceBarcode)
            If cboMajorCategory.SelectedValue = "COMPUTER H/W" Then
                Me.txtSerialNumber.Focus()
            Else
                If btnExcess.IsEnabled Then
                    btnExcess.Focus()
                End If
                If btnRelocate.IsEnabled Then
                    Me.btnRelocate.Focus()
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Uses the same form fill, with id 0 and the record's own status, but adds no info text and
    ''' changes no focus. Both buttons are disabled, so nothing can be saved from this view.
    ''' </summary>
    Private Sub ShowRecord_ShowOnly()
        EmptyField()
        If _rec IsNot Nothing Then
            Me.Title = "Asset Information"
            Me.txtid.Text = 0
            Me.txtAssetNumber.Text = _rec.AssetNo
            Me.txtBookType.Text = _rec.BookType
            Me.txtBuilding.Text = _rec.Building
            Me.txtDescription.Text = _rec.Description
            Me.txtemirates.Text = _rec.Emirates
            Me.txtFloor.Text = _rec.Floor
            Me.txtLocation.Text = _rec.Area
            Me.txtOfficeNo.Text = _rec.OfficeNumber
            populateCombo()

            Me.txtRemarks.Text = _rec.ReconsileRemarks
            Me.txtSerialNumber.Text = _rec.SerialNumber
            Me.txtTagNumber.Text = _rec.TagNumber
            Me.cboMajorCategory.SelectedItem = _rec.MajorCategory
            Me.cboMinorCategory.SelectedItem = _rec.MinorCategory
            Me.ShowStatus(_rec.Status, _ReplaceBarcode)

        End If

    End Sub
    ''' <summary>
    ''' Looks up the status by cID and paints the badge from StatusColor, a comma-separated R,G,B
    ''' string. For example, "255,128,0" splits into 255, 128 and 0, each converted implicitly to
    ''' Byte for Color.FromRgb. If no status matches, the label is still made visible but keeps its
    ''' previous content and background.
    ''' </summary>
    Private Sub ShowStatus(Status As Integer, showReplace As Boolean)
        lblStatus.Visibility = Visibility.Visible
        Dim ActiveStatus = _Statuses.Where(Function(o) o.cID = Status).FirstOrDefault
        If showReplace Then
            lblReplace.Visibility = Visibility.Visible
            BrdReplace.Visibility = Visibility.Visible
        Else
            ' Hidden, unlike Collapsed, keeps the layout space reserved so the rest of the window
            ' does not shift.
            lblReplace.Visibility = Visibility.Hidden
            BrdReplace.Visibility = Visibility.Hidden
        End If

        If ActiveStatus IsNot Nothing Then
            Me.lblStatus.Content = ActiveStatus.StatusName
            Dim Red = ActiveStatus.StatusColor.Split(",")(0)
            Dim Green = ActiveStatus.StatusColor.Split(",")(1)
            Dim Blue = ActiveStatus.StatusColor.Split(",")(2)
            Me.brdStatus.Background = New System.Windows.Media.SolidColorBrush(System.Windows.Media.Color.FromRgb(Red, Green, Blue))

        End If

    End Sub

    ''' <summary>
    ''' Confirmation is asked only when the badge text is anything other than Pending; answering No
    ''' returns before anything is saved.
    ''' </summary>
    Private Sub btnRelocate_Click(sender As Object, e As RoutedEventArgs) Handles btnRelocate.Click

        If Not lblStatus.Content = "Pending" Then
            If MessageBox.Show("Still you want to Re-locate", "Confirmation", MessageBoxButton.YesNo) = MessageBoxResult.No Then
                Exit Sub
            End If

        End If
        Try
            Using fgbs = New NorleTixsEntities

                ' The new row is built from the current form contents, not from the original
                ' record, so edits made in the window are what gets saved. RefNumber links it to
                ' the register row through the id in txtid. A missing category selection makes
                ' ToString throw, which the Catch turns into a message box.
                Dim RLoc = New ReconsileNorleTixRegister With {
                    .ActionTimeStamp = Now,
                    .Area = txtLocation.Text,
                    .AssetNo = txtAssetNumber.Text,
                    .BookType = txtBookType.Text,
                    .Building = txtBuilding.Text,
                    .Description = txtDescription.Text,
                    .Emirates = txtemirates.Text,
                    .Floor = txtFloor.Text,
                    .MajorCategory = cboMajorCategory.SelectedItem.ToString,
                    .MinorCategory = cboMinorCategory.SelectedItem.ToString,
                    .OfficeNumber = txtOfficeNo.Text,
                    .RefNumber = CDec(Me.txtid.Text),
                    .Remarks = txtRemarks.Text,
                    .SerialNumber = txtSerialNumber.Text,
                    .Status = 5,
                    .TagNumber = txtTagNumber.Text
                    }
                ' The existing register row is found by the same id and marked status 5. Because
                ' this context tracks it, the single SaveChanges below writes the status change
                ' and the new row together. If no row matches, Exit Sub leaves the context without
                ' saving anything.
                Dim oldLoc = fgbs.NorleTixRegisters.Where(Function(o) o.cID = Me.txtid.Text).FirstOrDefault
                If oldLoc IsNot Nothing Then
                    oldLoc.Status = 5
                Else
                    MessageBox.Show("Error occured")
                    Exit Sub
                End If
                fgbs.AddToReconsileNorleTixRegisters(RLoc)
                fgbs.SaveChanges()
                ' The window closes only after a successful save; on an exception it stays open
                ' and shows the message.
                Me.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cboMajor_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles cboMajorCategory.SelectionChanged
        ' Clearing first means the minor list never keeps entries from a previous category,
        ' including when the selection is reset to none.
        cboMinorCategory.Items.Clear()
        If cboMajorCategory.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If cboMajorCategory.SelectedItem.ToString <> String.Empty Then
            Using entity = New NorleTixsEntities
                Dim MajorCode As String = cboMajorCategory.SelectedItem.ToString
                ' Unlike the major list, empty minor values are not filtered out here.
                For Each item In (From o In entity.NorleTixRegisters Where o.MajorCategory = MajorCode Select o.MinorCategory).Distinct

                    cboMinorCategory.Items.Add(item)

                Next
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Saves the form as a new row with status 4 and RefNumber taken from txtid, which the excess
    ''' view set to 0. No existing register row is touched.
    ''' </summary>
    Private Sub btnExcess_Click(sender As Object, e As RoutedEventArgs) Handles btnExcess.Click
        Try
            Using fgbs = New NorleTixsEntities

                Dim RLoc = New ReconsileNorleTixRegister With {
                    .ActionTimeStamp = Now,
                    .Area = txtLocation.Text,
                    .AssetNo = txtAssetNumber.Text,
                    .BookType = txtBookType.Text,
                    .Building = txtBuilding.Text,
                    .Description = txtDescription.Text,
                    .Emirates = txtemirates.Text,
                    .Floor = txtFloor.Text,
                    .MajorCategory = cboMajorCategory.SelectedItem.ToString,
                    .MinorCategory = cboMinorCategory.SelectedItem.ToString,
                    .OfficeNumber = txtOfficeNo.Text,
                    .RefNumber = CDec(Me.txtid.Text),
                    .Remarks = txtRemarks.Text,
                    .SerialNumber = txtSerialNumber.Text,
                    .Status = 4,
                    .TagNumber = txtTagNumber.Text
                    }

                fgbs.AddToReconsileNorleTixRegisters(RLoc)
                fgbs.SaveChanges()
                Me.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub txtAssetNumber_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtAssetNumber.TextChanged

    End Sub

    ''' <summary>
    ''' Pressing Enter in the serial number field hands focus to whichever action button is enabled,
    ''' completing the focus path started in the show routines.
    ''' </summary>
    Private Sub txtSerialNumber_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles txtSerialNumber.KeyDown
        If e.Key = System.Windows.Input.Key.Enter Then
            If btnExcess.IsEnabled Then
                btnExcess.Focus()
            End If
            If btnRelocate.IsEnabled Then
                Me.btnRelocate.Focus()
            End If
        End If
    End Sub

    Private Sub txtSerialNumber_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtSerialNumber.TextChanged

    End Sub

End Class
