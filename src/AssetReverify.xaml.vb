' Looks up an asset number typed into a WPF window and shows it with a coloured status banner. It
' searches the master register first, then the reconciliation entries with status 4, and fills the
' display controls from whichever record it finds. Pressing Enter in the asset box resets the
' display, queries through a fresh entity context, then calls ShowStatus and one of the two
' Show*Record methods. Two save buttons write an edited serial number or description back,
' searching the tables in the same order. _Statuses is filled by the Loaded handler, and until
' then ShowStatus finds no match.
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Media

Partial Public Class AssetReverify
    ''' <summary>
    ''' Status definitions keyed by cID. The list starts empty and is replaced in the Loaded
    ''' handler, so status lookups before load match nothing.
    ''' </summary>
    Dim _Statuses As New List(Of Bas_Status)
    ''' <summary>
    ''' Called before each lookup so that an asset not found leaves no fields or status from the
    ''' previous asset.
    ''' </summary>
    Private Sub RefreshStatus()
        EmptyDisplayControls()
        lblStatus.Content = "Ready"
        brdStatus.Background = New SolidColorBrush(Windows.Media.Colors.WhiteSmoke)
    End Sub

    ''' <summary>
    ''' Clears every display field except txtAssetNumber, so the typed key stays in place for
    ''' SelectAll and the save buttons.
    ''' </summary>
    Private Sub EmptyDisplayControls()
        txtTagNumber.Text = String.Empty
        txtSerialNumber.Text = String.Empty
        txtDescription.Text = String.Empty
        txtBookType.Text = String.Empty
        txtID.Text = String.Empty
        txtRemarks.Text = String.Empty
        cboBuilding.Text = String.Empty
        cboCity.Text = String.Empty
        cboFloor.Text = String.Empty
        cboLocation.Text = String.Empty
        cboMajorCategory.Text = String.Empty
        cboMinorCategory.Text = String.Empty
        cboOffice.Text = String.Empty
    End Sub


    Private Sub txtAssetNumber_KeyDown(sender As System.Object, e As System.Windows.Input.KeyEventArgs) Handles txtAssetNumber.KeyDown
        Try
            ' Only Enter starts a lookup, and other keys pass through untouched.
            If e.Key = Key.Enter Then
                RefreshStatus()
                If txtAssetNumber.Text <> String.Empty Then
                    Using db As New NorleTixsEntities
                        ' A master row wins, and the reconciliation table is only queried when no
                        ' master row has this asset number.
                        Dim oldassetstatus = (From o In db.NorleTixRegisters Where o.AssetNo = txtAssetNumber.Text).FirstOrDefault
                        If oldassetstatus IsNot Nothing Then
                            Dim intStatus As Integer? = oldassetstatus.Status
                            ' The mapping to 2 only feeds the pending check below. ShowStatus
                            ' still gets the raw Status, 0 when it is null, which matches no
                            ' status. A null Status fails both comparisons, so no notice is shown.
                            If intStatus > 110 Then
                                intStatus = 2
                            End If
                            ' ShowMasterRecord runs after this call and replaces the banner with
                            ' status 50 when the record's NotRequired flag is set.
                            ShowStatus(oldassetstatus.Status.GetValueOrDefault, False)
                            ShowMasterRecord(oldassetstatus)
                            If intStatus = 1 Then
                                MessageBox.Show("Asset is pending")
                            End If
                        Else
                            ' The Status = 4 filter means intStatus is 4 below, so the message
                            ' shown depends on RefNumber: 0 reads as not matched, any other value
                            ' as matched.
                            Dim newassets = (From o In db.ReconsileNorleTixRegisters Where o.AssetNo = txtAssetNumber.Text AndAlso o.Status = 4).FirstOrDefault
                            If newassets IsNot Nothing Then
                                Dim intStatus As Integer? = newassets.Status
                                ShowStatus(newassets.Status, False)
                                ShowAddedRecord(newassets)
                                If intStatus = 4 AndAlso newassets.RefNumber = 0 Then
                                    MessageBox.Show("Asset was Added but not matched")
                                End If
                                If intStatus = 4 AndAlso Not (newassets.RefNumber = 0) Then
                                    MessageBox.Show("Asset was Added but matched successfuly")
                                End If
                            End If
                        End If
                    End Using
                End If

                ' Selecting the text lets the next asset number be typed straight over it. This
                ' also runs when the box was empty.
                txtAssetNumber.SelectAll()
            End If

        Catch ex As Exception
            ' Any query or display error ends up in a message box instead of leaving the key
            ' handler.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ShowAddedRecord(ByVal Rec As ReconsileNorleTixRegister)
        EmptyDisplayControls()

        cboMajorCategory.Text = Rec.MajorCategory
        cboMinorCategory.Text = Rec.MinorCategory
        txtDescription.Text = Rec.Description
        txtTagNumber.Text = Rec.TagNumber
        txtSerialNumber.Text = Rec.SerialNumber
        txtBookType.Text = Rec.BookType

        cboCity.Text = Rec.Emirates
        cboLocation.Text = Rec.Area
        cboBuilding.Text = Rec.Building
        cboFloor.Text = Rec.Floor
        cboOffice.Text = Rec.OfficeNumber
        txtRemarks.Text = Rec.Remarks
        ' A status-4 record sets its banner here too, so the banner does not depend on the caller.
        If Rec.Status = 4 Then ShowStatus(4, False)
    End Sub

    Private Sub ShowMasterRecord(ByVal Rec As NorleTixRegister)
        EmptyDisplayControls()
        cboMajorCategory.Text = Rec.MajorCategory
        cboMinorCategory.Text = Rec.MinorCategory
        txtDescription.Text = Rec.Description
        txtTagNumber.Text = Rec.TagNumber
        txtSerialNumber.Text = Rec.SerialNumber
        txtBookType.Text = Rec.BookType
        cboCity.Text = Rec.Emirates
        cboLocation.Text = Rec.Area
        cboBuilding.Text = Rec.Building
        cboFloor.Text = Rec.Floor
        cboOffice.Text = Rec.OfficeNumber
        ' Master records fill the Remarks box from ClientDesc, while added records use their own
        ' Remarks field.
        txtRemarks.Text = Rec.ClientDesc
        If Rec.NotRequired Then ShowStatus(50, False)
    End Sub



    ''' <summary>
    ''' Finds Status by cID in _Statuses, and an unknown code leaves the label and banner as they
    ''' were, for example "Ready". StatusColor is comma-separated text such as "255,128,0", whose
    ''' three parts become the red, green and blue bytes. Every caller here passes False for
    ''' showReplace, which hides the replace label and border.
    ''' </summary>
    Private Sub ShowStatus(ByVal Status As Integer, ByVal showReplace As Boolean)
        lblStatus.Visibility = Windows.Visibility.Visible
        Dim sts = (From o In _Statuses Where o.cID = Status).FirstOrDefault
        If sts IsNot Nothing Then
            lblStatus.Content = sts.StatusName
            Dim strRed = sts.StatusColor.Split(",")(0)
            Dim strGreen = sts.StatusColor.Split(",")(1)
            Dim strBlue = sts.StatusColor.Split(",")(2)
            brdStatus.Background = New SolidColorBrush(Color.FromRgb(strRed, strGreen, strBlue))
        End If

        If showReplace = True Then
            lblReplace.Visibility = Visibility.Visible
            BrdReplace.Visibility = Visibility.Visible
        Else
            lblReplace.Visibility = Visibility.Hidden
            BrdReplace.Visibility = Visibility.Hidden
        End If
    End Sub


    ''' <summary>
    ''' Resets the display before the statuses are loaded, so the first lookup can already colour
    ''' the banner.
    ''' </summary>
    Private Sub AssetReverify_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        RefreshStatus()
        Dim Dc As New clsData
        _Statuses = Dc.GetStatuses()
        Dc = Nothing

    End Sub

    ''' <summary>
    ''' Both fields must be filled. The serial number goes to the master row if one exists,
    ''' otherwise to the first reconciliation row with this asset number whatever its status, unlike
    ''' the lookup, which needs status 4. SaveChanges runs only when a row was found, and if neither
    ''' table has the asset nothing is saved and no message appears.
    ''' </summary>
    Private Sub btnSaveSerialNumber_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnSaveSerialNumber.Click
        If txtAssetNumber.Text = String.Empty Then
            MessageBox.Show("Asset number is required")
            Exit Sub
        End If

        If txtSerialNumber.Text = String.Empty Then
            MessageBox.Show("Serial number is required")
            Exit Sub
        End If

        Dim blnSucess As Boolean = False
        Using db As New NorleTixsEntities
            Dim oldasset = (From o In db.NorleTixRegisters Where o.AssetNo = txtAssetNumber.Text).FirstOrDefault
            If oldasset IsNot Nothing Then
                oldasset.SerialNumber = txtSerialNumber.Text
                blnSucess = True
            End If

            If Not blnSucess Then
                Dim assets = (From o In db.ReconsileNorleTixRegisters Where o.AssetNo = txtAssetNumber.Text).FirstOrDefault
                If assets IsNot Nothing Then
                    assets.SerialNumber = txtSerialNumber.Text
                    blnSucess = True
                End If

            End If

            If blnSucess Then
                db.SaveChanges()
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Follows the same search order and rules as the serial-number save. On a master row it writes
    ''' Description, not the ClientDesc shown in Remarks.
    ''' </summary>
    Private Sub btnSaveDesc_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnSaveDesc.Click
        If txtAssetNumber.Text = String.Empty Then
            MessageBox.Show("Asset number is required")
            Exit Sub
        End If

        If txtDescription.Text = String.Empty Then
            MessageBox.Show("Description is required")
            Exit Sub
        End If

        Dim blnSucess As Boolean = False
        Using db As New NorleTixsEntities
            Dim oldasset = (From o In db.NorleTixRegisters Where o.AssetNo = txtAssetNumber.Text).FirstOrDefault
            If oldasset IsNot Nothing Then
                oldasset.Description = txtDescription.Text
                blnSucess = True
            End If

            If Not blnSucess Then
                Dim assets = (From o In db.ReconsileNorleTixRegisters Where o.AssetNo = txtAssetNumber.Text).FirstOrDefault
                If assets IsNot Nothing Then
                    assets.Description = txtDescription.Text
                    blnSucess = True
                End If
            End If
            If blnSucess Then
                db.SaveChanges()
            End If

        End Using
    End Sub

End Class
