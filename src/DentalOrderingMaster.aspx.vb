Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.IO
Imports System.Net
Imports System.Data
Imports System.Web
Imports System.Web.Services
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class EMR_DentalOrderingMaster
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Set to 1 only after SaveDentalDetails gets a successful insert. btnRadDetSave_Click reads it
    ''' to decide whether to clear the form. ASP.NET builds a new page object for each request, so
    ''' it starts at 0 on every postback.
    ''' </summary>
    Dim flag As Integer = 0
    ''' <summary>
    ''' Page-level helper used by GetDentalTypes, AddItem validation and btAdd_Click logging;
    ''' several methods declare a local GenFunction of the same name that shadows this one.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' Runs only on the first request. GetDentalTypes must run before GetDentalDetails, because
    ''' GetDentalDetails reads opnDentType.SelectedItem to find the image file. hdnToothDesc is
    ''' still empty here, so GetDentalDetails looks up items and master coordinates for an empty
    ''' tooth code.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            _genFun.RunScript(Me, "Setwindow();", False)
            GetDentalTypes()
            FillRepeater()
            GetDentalDetails()
            ' The final bind replaces both the empty schema from FillRepeater and the rows from
            ' GetDentalDetails. The image source, txtCoords and hidMstCoords set by
            ' GetDentalDetails are kept.
            RptrDentDetailsEntry.DataSource = Nothing
            RptrDentDetailsEntry.DataBind()
        End If
    End Sub
    ''' <summary>
    ''' When addScriptTag is True the script is wrapped in a jQuery ready handler. The key is the
    ''' current time to the second plus a Rnd fraction, which keeps several blocks registered in one
    ''' request from sharing a key. ScriptManager skips a second block that has the same type and
    ''' key. The final True makes ScriptManager add the script tags itself.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    ''' <summary>
    ''' Binds an empty table with the seven column names the entry template reads, so only the
    ''' header and footer are rendered. Clear calls it to reset the grid.
    ''' </summary>
    Private Sub FillRepeater()
        Dim dt As New DataTable
        dt.Columns.Add("Slno")
        dt.Columns.Add("PD_SLNO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("Item")
        dt.Columns.Add("ItemAlias")
        dt.Columns.Add("Status")
        dt.Columns.Add("Cancelled")
        RptrDentDetailsEntry.DataSource = dt
        RptrDentDetailsEntry.DataBind()
    End Sub
    ''' <summary>
    ''' The dropdown is bound only when the lookup returns rows. Any exception is logged and
    ''' swallowed, which leaves the list empty; later code that reads opnDentType.SelectedItem will
    ''' then fail.
    ''' </summary>
    Private Sub GetDentalTypes()
        Dim objDOBLL As New DentalOrderingBLL
        Dim dt As New DataTable
        Try
            dt = objDOBLL.GetDentalTypes()
            If dt.Rows.Count > 0 Then
                opnDentType.DataTextField = "PDC_DESC"
                opnDentType.DataValueField = "PDC_CODE"
                opnDentType.DataSource = dt
                opnDentType.DataBind()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                  + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' The repeater does not keep its data source across postbacks. Each command therefore rebuilds
    ''' a DataTable from the hidden inputs of the rendered items before changing it and rebinding.
    ''' The table uses the same seven columns as FillRepeater.
    ''' </summary>
    Protected Sub RptrDentDetailsEntry_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptrDentDetailsEntry.ItemCommand
        Dim i, j, k As Integer
        Dim dt As New DataTable
        Dim objDOdto As New DentalOrderingDto
        Dim objDOBLL As New DentalOrderingBLL
        Dim row As DataRow
        Dim Cnt As Integer
        Dim Itmslno As Integer = 0
        Cnt = 0
        Dim _genFun As New GenFunction
        dt.Columns.Add("Slno")
        dt.Columns.Add("PD_SLNO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("Item")
        dt.Columns.Add("ItemAlias")
        dt.Columns.Add("Status")
        dt.Columns.Add("Cancelled")
        Select Case e.CommandName
            Case "AddItem"

                ' Marks the detail grid as changed. SaveDentalDetails then sends hidMstCoords
                ' instead of txtCoords.
                hidDetail.Value = "Y"
                ' Checks run in a fixed order: a marked position, then a selected tooth
                ' (hdnToothDesc), then the footer's item and alias. The first failure shows a
                ' warning, moves focus and stops.
                If txtCoords.Value = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Please mark position');", False)
                    ImgRadimage.Focus()
                    Exit Sub
                ElseIf hdnToothDesc.Value = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Please enter a valid tooth details');", False)
                    txtToothDesc.Focus()
                    Exit Sub
                Else
                    ' The last control of the repeater is taken as the footer item. FindControl on
                    ' its first child resolves IDs inside the footer's naming container, where the
                    ' new-item inputs live.
                    Dim Cnt1 As Control = RptrDentDetailsEntry.Controls(RptrDentDetailsEntry.Controls.Count - 1).Controls(0)
                    Dim objdetails As HtmlControls.HtmlInputText
                    Dim objAliasDetails As HtmlControls.HtmlInputText

                    objdetails = Cnt1.FindControl("txtItemDetails")
                    objAliasDetails = Cnt1.FindControl("txtItemAlias")

                    If objdetails.Value = "" Then
                        _genFun.RunScript(Me, "ShowError('Warning','Item cannot be blank ');", False)
                        objdetails.Focus()
                        Exit Sub
                    ElseIf objAliasDetails.Value = "" Then
                        _genFun.RunScript(Me, "ShowError('Warning','Alias cannot be blank ');", False)
                        objAliasDetails.Focus()
                        Exit Sub
                    End If
                    Cnt1 = Nothing

                    Dim Radrep As Repeater
                    Radrep = RptrDentDetailsEntry
                    dt.Clear()
                    ' Every item is copied, including hidden cancelled ones, and Slno is
                    ' renumbered from 1. After this loop, Slno equals the item's position plus
                    ' one.
                    For i = 0 To RptrDentDetailsEntry.Items.Count - 1
                        'Create a new row each time through the loop.
                        row = dt.NewRow()
                        Itmslno = Itmslno + 1
                        'Fill the row with values from the repeater.
                        row("Slno") = Itmslno
                        row("PD_SLNO") = CType(Radrep.Items(i).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                        row("PD_CODE") = CType(Radrep.Items(i).FindControl("hidToothCode"), HtmlControls.HtmlInputHidden).Value
                        row("ITEM") = CType(Radrep.Items(i).FindControl("hidItem"), HtmlControls.HtmlInputHidden).Value
                        row("ITEMALIAS") = CType(Radrep.Items(i).FindControl("hidItemALias"), HtmlControls.HtmlInputHidden).Value
                        row("STATUS") = CType(Radrep.Items(i).FindControl("hidStatus"), HtmlControls.HtmlInputHidden).Value
                        row("Cancelled") = CType(Radrep.Items(i).FindControl("hdnCancelled"), HtmlControls.HtmlInputHidden).Value
                        dt.Rows.Add(row)
                    Next
                    Radrep = Nothing
                    Dim cnt2 As Control = RptrDentDetailsEntry.Controls(RptrDentDetailsEntry.Controls.Count - 1).Controls(0)
                    ' hidFootItemId is filled by EditRow. If it equals an existing Slno, that row
                    ' is overwritten; otherwise a new row gets the next Slno. Example: with three
                    ' items, an id of "2" updates the second row, and an empty id appends row 4.
                    If dt.Select("Slno='" & CType(cnt2.FindControl("hidFootItemId"), HtmlControls.HtmlInputHidden).Value & "'").Count <> 0 Then
                        row = dt.Select("Slno='" & CType(cnt2.FindControl("hidFootItemId"), HtmlControls.HtmlInputHidden).Value & "'").FirstOrDefault()
                    Else
                        row = dt.NewRow()
                        Itmslno = Itmslno + 1
                        row("Slno") = Itmslno
                    End If
                    row("PD_SLNO") = CType(cnt2.FindControl("hidFootItem"), HtmlControls.HtmlInputHidden).Value.Trim()
                    row("PD_CODE") = hdnToothDesc.Value.Trim()
                    row("ITEM") = CType(cnt2.FindControl("txtItemDetails"), HtmlControls.HtmlInputText).Value.Trim()
                    row("ITEMALIAS") = CType(cnt2.FindControl("txtItemAlias"), HtmlControls.HtmlInputText).Value.Trim()
                    row("STATUS") = CType(cnt2.FindControl("optItemStatus"), HtmlControls.HtmlSelect).Value
                    ' A row that is added or edited is never cancelled.
                    row("Cancelled") = "0"
                    ' Val gives 0 for a blank or non-numeric value, so a new item (empty
                    ' hidFootItem) is sent with ToothSlno 0.
                    objDOdto.ToothSlno = Val(CType(cnt2.FindControl("hidFootItem"), HtmlControls.HtmlInputHidden).Value.Trim())
                    objDOdto.PDCode = hdnToothDesc.Value.Trim()
                    ' Single quotes are doubled only in the DTO; the grid row keeps the text as
                    ' typed.
                    objDOdto.ItemDesc = CType(cnt2.FindControl("txtItemDetails"), HtmlControls.HtmlInputText).Value.Trim().Replace("'", "''")
                    objDOdto.ItemAlias = CType(cnt2.FindControl("txtItemAlias"), HtmlControls.HtmlInputText).Value.Trim().Replace("'", "''")
                    objDOdto.ItemStatus = CType(cnt2.FindControl("optItemStatus"), HtmlControls.HtmlSelect).Value
                    ' Requires Session("UserCode") to be set; if it is Nothing, ToString throws.
                    objDOdto.User = Session("UserCode").ToString()
                    objDOdto.ItemCoords = txtCoords.Value
                    ' Repeats the Slno lookup from above, so only a row that was not found there
                    ' is appended.
                    If dt.Select("Slno='" & CType(cnt2.FindControl("hidFootItemId"), HtmlControls.HtmlInputHidden).Value & "'").Count = 0 Then
                        dt.Rows.Add(row)
                    End If
                    cnt2 = Nothing
                    ' After a successful insert, the row's PD_SLNO is taken from the DTO's
                    ' ToothSlno as it stands after the call. On failure the method leaves without
                    ' rebinding and without a message.
                    If objDOBLL.InsertDentalItems(objDOdto) Then
                        row("PD_SLNO") = objDOdto.ToothSlno
                        dt.AcceptChanges()
                    Else
                        Exit Sub
                    End If
                    RptrDentDetailsEntry.DataSource = dt
                    RptrDentDetailsEntry.DataBind()
                    ' Puts focus back in the footer's item box after the rebind, ready for the
                    ' next entry.
                    RptrDentDetailsEntry.Controls(RptrDentDetailsEntry.Controls.Count - 1).Controls(0).FindControl("txtItemDetails").Focus()
                    ViewState("Added") = "Y"
                End If
            ' Does not touch the database or rebind. It finds the item whose hdnItemId equals the
            ' command argument and copies its values into the footer inputs and their hidden
            ' mirrors. Setting hidFootItemId lets the next AddItem overwrite that row instead of
            ' appending.
            Case "EditRow"
                hdnMode.Value = "E"
                Dim Radrep As Repeater
                Dim txtitem As HtmlControls.HtmlInputHidden
                Radrep = RptrDentDetailsEntry
                dt.Clear()
                For j = 0 To RptrDentDetailsEntry.Items.Count - 1
                    txtitem = RptrDentDetailsEntry.Items(j).FindControl("hdnItemId")
                    If e.CommandArgument = txtitem.Value Then
                        Dim cnt3 As Control = RptrDentDetailsEntry.Controls(RptrDentDetailsEntry.Controls.Count - 1).Controls(0)
                        CType(cnt3.FindControl("hidFootItemId"), HtmlControls.HtmlInputHidden).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hdnItemId"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("hidFootItem"), HtmlControls.HtmlInputHidden).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("txtItemDetails"), HtmlControls.HtmlInputText).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidItem"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("txtItemAlias"), HtmlControls.HtmlInputText).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidItemALias"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("hidFootItemAlias"), HtmlControls.HtmlInputHidden).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidItemALias"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("optItemStatus"), HtmlControls.HtmlSelect).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidStatus"), HtmlControls.HtmlInputHidden).Value
                        CType(cnt3.FindControl("hidFootItemStatus"), HtmlControls.HtmlInputHidden).Value = CType(RptrDentDetailsEntry.Items(j).FindControl("hidStatus"), HtmlControls.HtmlInputHidden).Value
                        cnt3 = Nothing
                    End If
                Next
                Radrep = Nothing
            ' Rebuilds the table from all items. The item matching the command argument is kept
            ' but marked Cancelled "1", and it is added only if the database removal succeeds.
            Case "DeleteRow"
                hidDetail.Value = "Y"
                Dim Radrep As Repeater
                Dim txtitem As HtmlControls.HtmlInputHidden
                Radrep = RptrDentDetailsEntry
                dt.Clear()
                For k = 0 To RptrDentDetailsEntry.Items.Count - 1
                    txtitem = RptrDentDetailsEntry.Items(k).FindControl("hdnItemId")
                    If e.CommandArgument <> txtitem.Value Then
                        'Create a new row each time through the loop.
                        row = dt.NewRow()
                        Itmslno = Itmslno + 1
                        'Fill the row with values from the repeater.
                        row("slno") = Itmslno
                        row("PD_SLNO") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                        row("PD_CODE") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidToothCode"), HtmlControls.HtmlInputHidden).Value
                        row("ITEM") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItem"), HtmlControls.HtmlInputHidden).Value
                        row("ITEMALIAS") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItemALias"), HtmlControls.HtmlInputHidden).Value
                        row("STATUS") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidStatus"), HtmlControls.HtmlInputHidden).Value
                        row("Cancelled") = CType(RptrDentDetailsEntry.Items(k).FindControl("hdnCancelled"), HtmlControls.HtmlInputHidden).Value
                        dt.Rows.Add(row)
                    Else
                        row = dt.NewRow()
                        ' The cancelled row takes the current counter without incrementing it, so
                        ' it shares an Slno with the previous kept row. Example: deleting item 2
                        ' of 3 gives Slno 1, 1 (cancelled), 2; deleting the first item gives it
                        ' Slno 0.
                        row("slno") = Itmslno
                        row("PD_SLNO") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value
                        row("PD_CODE") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidToothCode"), HtmlControls.HtmlInputHidden).Value
                        row("ITEM") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItem"), HtmlControls.HtmlInputHidden).Value
                        row("ITEMALIAS") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidItemALias"), HtmlControls.HtmlInputHidden).Value
                        row("STATUS") = CType(RptrDentDetailsEntry.Items(k).FindControl("hidStatus"), HtmlControls.HtmlInputHidden).Value
                        row("Cancelled") = "1"
                        ' If removal fails, the method exits before rebinding, so the page keeps
                        ' the previously rendered items.
                        If objDOBLL.RemoveDentalItems(Val(CType(RptrDentDetailsEntry.Items(k).FindControl("hidItemCode"), HtmlControls.HtmlInputHidden).Value)) Then
                            dt.Rows.Add(row)
                        Else
                            Exit Sub
                        End If
                    End If
                Next
                Radrep = Nothing
                ' ItemDataBound hides the cancelled row after this bind. The row stays in the
                ' repeater's Items, so later commands keep copying it with its flag.
                dt.AcceptChanges()
                RptrDentDetailsEntry.DataSource = dt
                RptrDentDetailsEntry.DataBind()
        End Select

    End Sub
    ''' <summary>
    ''' Hides data items whose hdnCancelled value is "1". This depends on the template binding that
    ''' hidden input to the Cancelled column. Header and footer items are left alone.
    ''' </summary>
    Protected Sub RptrDentDetailsEntry_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles RptrDentDetailsEntry.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            Dim newhd As HtmlControls.HtmlInputHidden = CType(e.Item.FindControl("hdnCancelled"), HtmlControls.HtmlInputHidden)
            If newhd.Value = "1" Then
                e.Item.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Validates tooth name, number and marked position, then saves the tooth master with the
    ''' selected dental type. Returns True only on a successful insert. Validation failures, a
    ''' failed insert and the exception path (which falls through with no Return) all yield False.
    ''' </summary>
    Private Function SaveDentalDetails() As Boolean
        Dim _genFun As New GenFunction
        Dim objdto As New DentalOrderingDto
        Dim objdal As New DentalOrderingBLL
        Try

            If txtToothDesc.Value = "" Then
                RunScript("ShowError('Warning','Please enter tooth name');")
                txtToothDesc.Focus()
                Return False
            End If
            If txtToothNo.Value = "" Then
                RunScript("ShowError('Warning','Please enter tooth number');")
                txtToothNo.Focus()
                Return False
            End If

            If txtCoords.Value = "" Then

                _genFun.RunScript(Me, "ShowError('Warning','Please mark position');", False)
                ImgRadimage.Focus()
                Return False

            End If
            objdto.Description = txtToothDesc.Value.Trim().Replace("'", "''")
            objdto.Shortname = txtToothNo.Value.Trim().Replace("'", "''")
            objdto.Status = optRadStatus.Value.Trim()
            objdto.User = Session("UserCode").ToString()
            ' hidDetail "N" means the detail grid was not changed, so the full txtCoords string is
            ' saved. Otherwise hidMstCoords is saved. GetDentalDetails sets hidMstCoords to the
            ' master coordinates alone, before item coordinates are appended.
            If (hidDetail.Value = "N") Then
                objdto.Coords = txtCoords.Value
            Else
                objdto.Coords = hidMstCoords.Value
            End If
            objdto.PDCode = hdnToothDesc.Value
            ' Requires the type dropdown to have a selected item; an empty list makes SelectedItem
            ' Nothing.
            objdto.RadType = opnDentType.SelectedItem.Value
            If objdal.InsertDentalOrders(objdto) Then
                RunScript("ShowError('Info','Data Saved');")
                RunScript("$('#btnRadDetSave').click();")
                flag = 1
                ImageRefresh()
                Return True
            Else
                RunScript("ShowError('Error','Error While Saving')")
                Return False
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                  + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
            RunScript("ShowError('Error','Error While Saving')")
        End Try
    End Function
    ''' <summary>
    ''' The Boolean result is not used; clearing depends on the flag field set inside
    ''' SaveDentalDetails.
    ''' </summary>
    Protected Sub btnRadDetSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRadDetSave.Click
        SaveDentalDetails()
        If flag = 1 Then
            Clear()
        End If
    End Sub
    ''' <summary>
    ''' Resets the tooth fields, including the tooth code, and binds the empty grid. txtCoords,
    ''' hidMstCoords and hidDetail are left as they were.
    ''' </summary>
    Private Sub Clear()
        txtToothDesc.Value = ""
        txtToothNo.Value = ""
        hdnToothDesc.Value = ""
        hdnRadType.Value = ""
        optRadStatus.SelectedIndex = 0
        FillRepeater()
    End Sub
    ''' <summary>
    ''' Loads the items for the tooth code in hdnToothDesc and the image for the selected type, then
    ''' builds the coordinate string. txtCoords becomes the master coordinates joined by commas,
    ''' followed by each item's COORDS. Example: master "10,20,30,40" and one item "5,6" give
    ''' txtCoords "10,20,30,40,5,6" and hidMstCoords "10,20,30,40". When the type has no image name,
    ''' the image is blanked and txtCoords stays empty.
    ''' </summary>
    Private Sub GetDentalDetails()
        Dim objDOBLL As New DentalOrderingBLL
        Dim dt As New DataTable
        Dim dtImgname As New DataTable
        Dim dtItemCoords As New DataTable
        Dim objhosset As New HospitalSettingsDto
        Dim objsettingsBll As New SettingsBLL
        Dim newColumn As DataColumn
        Dim i, j As Integer
        Dim ToothCode As String = hdnToothDesc.Value.Trim()
        dt = objDOBLL.GetItemDetailsById(ToothCode)
        ' Adds a Cancelled column defaulting to "0", so every loaded row stays visible through
        ' ItemDataBound and matches the column the ItemCommand loops read. Adding it fails if the
        ' returned table already has a column of that name.
        newColumn = New DataColumn
        With newColumn
            .DataType = System.Type.GetType("System.String")
            .DefaultValue = "0"
            .Unique = False
            .ColumnName = "Cancelled"
        End With
        dt.Columns.Add(newColumn)
        dtItemCoords = objDOBLL.GetToothMastCordinates(ToothCode)
        RptrDentDetailsEntry.DataSource = dt
        RptrDentDetailsEntry.DataBind()
        RunScript("scrolltbl();", True)
        txtCoords.Value = ""
        dtImgname = objDOBLL.GetDentalFileName(opnDentType.SelectedItem.Value)
        If dtImgname.Rows.Count > 0 Then
            If Not IsDBNull(dtImgname.Rows(0)("PDC_IMAGENAME")) Then
                objhosset = objsettingsBll.GetHospitalSettings()
                ImgRadimage.Src = objhosset.WebImagePath + "\DentalImg\" & dtImgname.Rows(0)("PDC_IMAGENAME")
                txtFilename.Value = dtImgname.Rows(0)("PDC_IMAGENAME")
                If dtItemCoords.Rows.Count > 0 Then
                    For i = 0 To dtItemCoords.Rows.Count - 1
                        If Not IsDBNull(dtItemCoords.Rows(i)("COORDSMST")) Then
                            If txtCoords.Value = "" Then
                                txtCoords.Value = dtItemCoords.Rows(i)("COORDSMST")
                            Else
                                txtCoords.Value = txtCoords.Value & "," & dtItemCoords.Rows(i)("COORDSMST")
                            End If
                        End If
                    Next
                    ' Captured before item coordinates are appended, so it holds only the master
                    ' coordinates.
                    hidMstCoords.Value = txtCoords.Value
                End If
                If dt.Rows.Count > 0 Then
                    For j = 0 To dt.Rows.Count - 1
                        If Not IsDBNull(dt.Rows(j)("COORDS")) Then
                            If txtCoords.Value = "" Then
                                txtCoords.Value = dt.Rows(j)("COORDS")
                            Else
                                txtCoords.Value = txtCoords.Value & "," & dt.Rows(j)("COORDS")
                            End If
                        End If
                    Next
                End If
            Else
                ImgRadimage.Src = ""
            End If
        Else
            ImgRadimage.Src = ""
        End If
        RunScript("$('#RptrDentDetailsEntry_txtItemDetails').focus();", True)
    End Sub
    ''' <summary>
    ''' Clear empties hdnToothDesc first, so GetDentalDetails then loads items for an empty tooth
    ''' code along with the image for the selected type. Clear already calls FillRepeater, so the
    ''' second call only repeats that bind.
    ''' </summary>
    Protected Sub btnChangeImg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeImg.ServerClick
        Clear()
        FillRepeater()
        GetDentalDetails()
        RunScript("LoadImagePath();$('#RptrDentDetailsEntry_txtItemDetails').focus();", False)
    End Sub
    ''' <summary>
    ''' Reloads details for the current tooth code without clearing the form fields.
    ''' </summary>
    Protected Sub btnDummy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDummy.ServerClick
        GetDentalDetails()
        RunScript("LoadImagePath();$('#RptrDentDetailsEntry_txtItemDetails').focus();", False)
    End Sub
    ''' <summary>
    ''' Shared page method callable from client script. Returns markup for a map named map1 with one
    ''' polygon area whose coords attribute is the HTML-encoded "Coords" entry. A missing key or any
    ''' other exception returns an empty string.
    ''' </summary>
    <WebMethod()> Public Shared Function GetImageMap(ByVal paramData As Dictionary(Of String, String)) As String
        Try
            Dim dtimg As New DataTable
            Dim imgstring As String
            imgstring = "<map name='map1'>"
            imgstring = imgstring & "<area Organ='Head'  id='Head' shape='poly' value='100' "
            imgstring = imgstring & " coords='" & HttpUtility.HtmlEncode(paramData("Coords")) & "'"
            imgstring = imgstring & "  href='#' />"
            imgstring = imgstring & "</map> "
            Return imgstring
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Does nothing beyond setting txtFilenameStatus when no file is posted. Otherwise it checks
    ''' the extension against five image types (compared in lower case), saves the file to a temp
    ''' folder beside the site, ensures the remote folder, uploads it over FTP, shows it and records
    ''' the file name for the selected type. Exceptions, including the WebException that UploadFile
    ''' rethrows, are logged here.
    ''' </summary>
    Protected Sub btAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAdd.Click
        Dim objhosset As New HospitalSettingsDto
        Dim objsettingsBll As New SettingsBLL
        Dim objdto As New DentalOrderingDto
        Dim objDOBLL As New DentalOrderingBLL
        Try
            objhosset = objsettingsBll.GetHospitalSettings()
            txtFilenameStatus.Value = "1"
            If ImageUpload.HasFile Then
                Dim imagetype As String
                imagetype = Path.GetExtension(ImageUpload.FileName).ToLower()
                If imagetype <> ".gif" And imagetype <> ".png" And imagetype <> ".jpg" And imagetype <> ".jpeg" And imagetype <> ".bmp" Then
                    RunScript("ShowError('Warning','Uploaded file type is not allowed');")
                    Exit Sub
                End If
                ' Relative to the page's folder: one level up, then Documents\Temp. The same path
                ' is rebuilt as fileName for the upload.
                Dim existingPath As String = Server.MapPath(".") + "\..\Documents\Temp\"
                ImageUpload.SaveAs(existingPath & ImageUpload.FileName)
                Dim folderName As String = "DentalImg/"
                Dim fileName As String = Server.MapPath(".") + "\..\Documents\Temp\" + ImageUpload.FileName
                ' FolderCreate returns True on every path that does not throw, so the upload is
                ' always attempted after it.
                If FolderCreate(folderName, objhosset.FtpUserName, objhosset.FtpPassword, objhosset.FtpImagePath, folderName) Then

                End If
                UploadFile(fileName, objhosset.FtpImagePath + "/" + folderName + "/" + ImageUpload.FileName, objhosset.FtpUserName, objhosset.FtpPassword)
                ImgRadimage.Src = objhosset.WebImagePath & "\DentalImg\" + ImageUpload.FileName
                txtFilename.Value = ImageUpload.FileName
                objdto.RadType = opnDentType.SelectedItem.Value
                objdto.FileName = txtFilename.Value
                If objDOBLL.UploadDentalImage(objdto) Then
                    RunScript("ShowError('Info','Image Updated')")
                    Exit Sub
                Else
                    RunScript("ShowError('Error','Error While Updating')")
                    Exit Sub
                End If

            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                 + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Sends an FTP MakeDirectory for ftpPath/folder_name. A 550 reply, which is what an already
    ''' existing folder produces, counts as success. If the reply says the path was not found and
    ''' folder_name differs from patientfolder, it first creates patientfolder, then retries
    ''' folder_name. Each call site here passes the same value for both, so that branch is not
    ''' reached from this page.
    ''' </summary>
    Private Function FolderCreate(ByVal folder_name As String, ByVal userName As String, ByVal pass As String, ByVal ftpPath As String, ByVal patientfolder As String) As Boolean
        Try
            Dim request As FtpWebRequest = WebRequest.Create(ftpPath & "/" & folder_name)
            request.Credentials = New NetworkCredential(userName, pass)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            request.KeepAlive = False
            Dim response As FtpWebResponse = request.GetResponse()
            response.Close()
        Catch ex As WebException
            ' ex.Response is Nothing when no FTP reply was received, such as a connection failure.
            ' The null-conditional calls then skip Close, and the status test evaluates to
            ' Nothing, which If treats as False.
            Dim response2 As FtpWebResponse = ex.Response
            response2?.Close()
            If response2?.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then
                If InStr(response2.StatusDescription, "The system cannot find the path specified") > 0 AndAlso folder_name <> patientfolder Then
                    If FolderCreate(patientfolder, userName, pass, ftpPath, patientfolder) Then
                        If FolderCreate(folder_name, userName, pass, ftpPath, folder_name) Then
                            Return True
                        End If
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            End If
            ' Only errors other than 550 reach the log, and the function still returns True below.
            response2?.Close()
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                  + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")

        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads the whole local file into memory, sets ContentLength from it, writes it in one request
    ''' and closes the reply. A WebException is logged and rethrown to the caller; other exceptions,
    ''' such as a missing local file, propagate without logging here.
    ''' </summary>
    Private Function UploadFile(ByVal SourceFile As String, ByVal FtpFileName As String, _
                                ByVal ftpUserName As String, ByVal ftpPassword As String) As Boolean
        Dim bytes As Byte()
        Dim _genFun As GenFunction
        Try
            Dim request As FtpWebRequest = WebRequest.Create(FtpFileName)
            request.Method = WebRequestMethods.Ftp.UploadFile
            request.Credentials = New NetworkCredential(ftpUserName, ftpPassword)
            request.UsePassive = True
            request.UseBinary = True
            request.KeepAlive = False 'default value is true,so by default connection is opened for five minutes even if it is not used
            Using Fs As FileStream = New FileStream(SourceFile, FileMode.Open)
                ' ReDim to length minus one makes an array of exactly Length bytes; an empty file
                ' gives a zero-length array.
                ReDim bytes(CInt(Fs.Length) - 1)
                Fs.Read(bytes, 0, Fs.Length)
                Fs.Flush()
                Fs.Close()
            End Using
            request.ContentLength = bytes.Length
            Using requestStream As Stream = request.GetRequestStream
                requestStream.Write(bytes, 0, bytes.Length)
                requestStream.Close()
            End Using
            Dim response As FtpWebResponse = request.GetResponse()
            response.Close()
            Return True
        Catch ex As WebException
            Dim response2 As FtpWebResponse = ex.Response
            _genFun = New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                  + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Clears DataSourceID and rebinds. No DataSource is assigned on this postback in this handler,
    ''' so the bind runs with no data.
    ''' </summary>
    Protected Sub AddTooth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddTooth.Click
        RptrDentDetailsEntry.DataSourceID = Nothing
        RptrDentDetailsEntry.DataBind()
    End Sub
    ''' <summary>
    ''' Reloads the image and file name for the selected type and empties txtCoords. Only
    ''' WebException is caught. The function has no Return True, so it yields False, and
    ''' SaveDentalDetails ignores the result.
    ''' </summary>
    Private Function ImageRefresh() As Boolean
        Dim objDOBLL As New DentalOrderingBLL
        Dim dt As New DataTable
        Dim dtImgname As New DataTable
        Dim objhosset As New HospitalSettingsDto
        Dim objsettingsBll As New SettingsBLL
        Try
            txtCoords.Value = ""
            dtImgname = objDOBLL.GetDentalFileName(opnDentType.SelectedItem.Value)
            If dtImgname.Rows.Count > 0 Then
                If Not IsDBNull(dtImgname.Rows(0)("PDC_IMAGENAME")) Then
                    objhosset = objsettingsBll.GetHospitalSettings()
                    ImgRadimage.Src = objhosset.WebImagePath + "\DentalImg\" & dtImgname.Rows(0)("PDC_IMAGENAME")
                    txtFilename.Value = dtImgname.Rows(0)("PDC_IMAGENAME")
                End If
            End If
        Catch ex As WebException
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " _
                                                  + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl(), ex, "", "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Clears the entry form, lists the tooth masters for the selected type in rptView, and opens
    ''' the overlay and view panel through ready-wrapped scripts. An empty result shows a message
    ''' instead of binding.
    ''' </summary>
    Protected Sub btnView_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.ServerClick
        Dim objDOBLL As New DentalOrderingBLL
        Dim dt As New DataTable
        Dim _genFun As New GenFunction
        Clear()
        dt = objDOBLL.GetToothName(opnDentType.SelectedValue, "", "Y")
        dt.Columns.Add("Cancelled")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                rptView.DataSource = dt
                rptView.DataBind()
                lblOPNoAdvice.InnerText = ""
            Else
                lblOPNoAdvice.InnerText = "No Masters Found..!"
            End If
        End If

        RunScript("$('#divOverlayAdvice').show();", True)
        RunScript("$('#divView').show();", True)
        RunScript("scrolltbl();", True)
    End Sub
    ''' <summary>
    ''' Handles only EditRow. It finds the first view item whose hdnPdCOde equals the command
    ''' argument, sets hdnToothDesc on the server, and registers scripts that fill the same fields
    ''' in the browser. Each value goes through JavaScriptStringEncode so quotes or backslashes
    ''' cannot end the quoted JavaScript string early.
    ''' </summary>
    Protected Sub rptView_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptView.ItemCommand
        Dim j As Integer
        Dim dt As New DataTable
        Dim objDOdto As New DentalOrderingDto
        Dim objDOBLL As New DentalOrderingBLL
        Dim Cnt As Integer
        Dim Itmslno As Integer = 0
        Dim itmCd As String
        Dim itemDesc As String
        Dim itemStatus As String
        Dim itemNo As String
        Cnt = 0
        Dim _genFun As New GenFunction
        dt.Columns.Add("Slno")
        dt.Columns.Add("PD_SLNO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("PDC_DESC")
        dt.Columns.Add("PDC_ALIAS")
        dt.Columns.Add("PDC_STATUS")
        dt.Columns.Add("Cancelled")
        Select Case e.CommandName
            Case "EditRow"
                Dim Radrep As Repeater
                Dim txtitem As HtmlControls.HtmlInputHidden
                Radrep = rptView
                dt.Clear()
                For j = 0 To rptView.Items.Count - 1
                    txtitem = rptView.Items(j).FindControl("hdnPdCOde")
                    If e.CommandArgument = txtitem.Value Then
                        itemDesc = CType(rptView.Items(j).FindControl("HdnToothName"), HtmlControls.HtmlInputHidden).Value
                        itmCd = CType(rptView.Items(j).FindControl("hdnPdCOde"), HtmlControls.HtmlInputHidden).Value
                        itemNo = CType(rptView.Items(j).FindControl("HdnToothNo"), HtmlControls.HtmlInputHidden).Value
                        itemStatus = CType(rptView.Items(j).FindControl("HdnStatus"), HtmlControls.HtmlInputHidden).Value
                        hdnToothDesc.Value = itmCd
                        _genFun.RunScript(Me, "$('#txtToothDesc').val('" & HttpUtility.JavaScriptStringEncode(itemDesc) & "');", False)
                        _genFun.RunScript(Me, "$('#hdnToothDesc').val('" & HttpUtility.JavaScriptStringEncode(itmCd) & "');", False)
                        _genFun.RunScript(Me, "$('#txtToothNo').val('" & HttpUtility.JavaScriptStringEncode(itemNo) & "');", False)
                        _genFun.RunScript(Me, "$('#optRadStatus').val('" & HttpUtility.JavaScriptStringEncode(itemStatus) & "');", False)
                        ' Removes the selected attribute from the old option before setting it on
                        ' the one matching the status, so the markup agrees with the value set
                        ' just above.
                        _genFun.RunScript(Me, "$('option:selected', 'select[name=optRadStatus]').removeAttr('selected');", False)
                        _genFun.RunScript(Me, "$('#optRadStatus').find('option[value=" & HttpUtility.JavaScriptStringEncode(itemStatus) & "]').attr('selected','selected');", False)
                        _genFun.RunScript(Me, "InsertToothName('" & HttpUtility.JavaScriptStringEncode(itemDesc) & "','" & HttpUtility.JavaScriptStringEncode(itmCd) & "','" & HttpUtility.JavaScriptStringEncode(itemNo) & "');", False)
                        ' Stops at the first match, so duplicate codes load only the first item.
                        Exit For
                    End If
                Next
                Radrep = Nothing

        End Select
    End Sub
End Class
