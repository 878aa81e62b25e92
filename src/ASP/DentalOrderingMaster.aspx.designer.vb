Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_dentalorderingmaster_aspx
        Inherits Global.EMR_DentalOrderingMaster
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/EMR/DentalOrderingMaster.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/EMR/DentalOrderingMaster.aspx"
                dependencies(1) = "~/EMR/DentalOrderingMaster.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Dental Ordering Master"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim meta As HtmlMeta = __BuildControl__control3()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(meta)
            Dim title As HtmlTitle = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            Dim link1 As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(link1)
            Dim link2 As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(link2)
            Dim link3 As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(link3)
            Dim link4 As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(link4)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 12008, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager2() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManager2 = ctrl
            ctrl.ID = "ScriptManager2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            updateProgress1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            ctrl.ID = "updateProgress1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImageUpload() As FileUpload
            Dim ctrl As FileUpload = New FileUpload()
            ImageUpload = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ImageUpload"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlopnDentType() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            opnDentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "opnDentType"
            ctrl.ClientIDMode = ClientIDMode.[Static]
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 75px; height: 29px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtAdd() As Button
            Dim ctrl As Button = New Button()
            btAdd = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.UseSubmitBehavior = False
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.ID = "btAdd"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            ctrl.Text = "Change Image"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImgRadimage() As HtmlImage
            Dim ctrl As HtmlImage = New HtmlImage()
            ImgRadimage = ctrl
            ctrl.Src = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ImgEditor")
            ctrl.ID = "ImgRadimage"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: absolute;")
            CType(ctrl, IAttributeAccessor).SetAttribute("usemap", "#map1")
            CType(ctrl, IAttributeAccessor).SetAttribute("data-tool", "Dentpath")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCoords() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            txtCoords = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtCoords"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtprevposX() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            txtprevposX = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtprevposX"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFilename() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            txtFilename = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtFilename"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFilenameStatus() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            txtFilenameStatus = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "txtFilenameStatus"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblToothDesc() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblToothDesc = ctrl
            ctrl.ID = "lblToothDesc"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 10px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Tooth Name" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToothDesc() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtToothDesc = ctrl
            ctrl.Name = "txtToothDesc"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtToothDesc"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 180px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnToothDesc() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnToothDesc = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnToothDesc"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblToothNo() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblToothNo = ctrl
            ctrl.ID = "lblToothNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 20px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Tooth #" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtToothNo() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtToothNo = ctrl
            ctrl.Name = "txtToothNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtToothNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 150px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRadStatus() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblRadStatus = ctrl
            ctrl.ID = "lblRadStatus"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 20px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Status" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim ctrl As ListItem = New ListItem()
            ctrl.Value = "Y"
            ctrl.Text = "Active"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim ctrl As ListItem = New ListItem()
            ctrl.Value = "N"
            ctrl.Text = "Inactive"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControloptRadStatus() As HtmlSelect
            Dim ctrl As HtmlSelect = New HtmlSelect()
            optRadStatus = ctrl
            ctrl.ID = "optRadStatus"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75px;")
            Dim activeItem As ListItem = __BuildControl__control10()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(activeItem)
            Dim inactiveItem As ListItem = __BuildControl__control11()
            parser.AddParsedSubObject(inactiveItem)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRadType() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnRadType = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRadType"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnMode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMode"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12008, 1243, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    <tr class=""TableData"">" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control15
            Return ctrl
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItemCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
            Return ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PD_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidToothCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
            Return ctrl
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItem"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("ITEM"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItemALias"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
            Return ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("ITEMALIAS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidStatus"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("STATUS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCancelled"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("Cancelled"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(5, 4)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""white-space: initial;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(3, vbCrLf & "                                            ")
            ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td width=""5%"" align=""center"">" & vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control23
            Return ctrl
        End Function

        Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.DataItem("ITEM"), CultureInfo.CurrentCulture))
            ctrl.SetDataBoundString(1, Convert.ToString(item.DataItem("ITEMALIAS"), CultureInfo.CurrentCulture))
            ctrl.SetDataBoundString(2, Convert.ToString(IIf(item.DataItem("STATUS") = "Y", "Active", ""), CultureInfo.CurrentCulture))
            ctrl.SetDataBoundString(3, Convert.ToString(IIf(item.DataItem("STATUS") = "N", "Inactive", ""), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Edit.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "EditRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "BtnEdit"
            ctrl.ToolTip = "Edit Item"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.CommandArgument = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "BtnCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ToolTip = "Delete Row"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.CommandArgument = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = __BuildControl__control15()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            Dim itemId As HtmlInputHidden = __BuildControl__control16()
            parser.AddParsedSubObject(itemId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim itemCode As HtmlInputHidden = __BuildControl__control17()
            parser.AddParsedSubObject(itemCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim toothCode As HtmlInputHidden = __BuildControl__control18()
            parser.AddParsedSubObject(toothCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim itemName As HtmlInputHidden = __BuildControl__control19()
            parser.AddParsedSubObject(itemName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim itemAlias As HtmlInputHidden = __BuildControl__control20()
            parser.AddParsedSubObject(itemAlias)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim itemStatus As HtmlInputHidden = __BuildControl__control21()
            parser.AddParsedSubObject(itemStatus)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim cancelled As HtmlInputHidden = __BuildControl__control22()
            parser.AddParsedSubObject(cancelled)
            Dim rowCells As DataBoundLiteralControl = __BuildControl__control23()
            parser.AddParsedSubObject(rowCells)
            Dim editButton As ImageButton = __BuildControl__control24()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td width=""5%"" align=""center"">" & vbCrLf & "                                            "))
            Dim cancelButton As ImageButton = __BuildControl__control25()
            parser.AddParsedSubObject(cancelButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtItemDetails"
            ctrl.ID = "txtItemDetails"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 240px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemId"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItem"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtItemAlias"
            ctrl.ID = "txtItemAlias"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemAlias"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As ListItem
            Dim ctrl As ListItem = New ListItem()
            ctrl.Value = "Y"
            ctrl.Text = "Active"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As ListItem
            Dim ctrl As ListItem = New ListItem()
            ctrl.Value = "N"
            ctrl.Text = "Inactive"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlSelect
            Dim ctrl As HtmlSelect = New HtmlSelect()
            ctrl.TemplateControl = Me
            ctrl.ID = "optItemStatus"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75px;")
            Dim activeItem As ListItem = __BuildControl__control33()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(activeItem)
            Dim inactiveItem As ListItem = __BuildControl__control34()
            parser.AddParsedSubObject(inactiveItem)
            ' Mono's HtmlSelect empties its items when the grid binds it without a data source: bind it to them.
            ctrl.DataSource = New ListItem() {activeItem, inactiveItem}
            ctrl.DataTextField = "Text"
            ctrl.DataValueField = "Value"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemStatus"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "AddItem"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgAdd"
            ctrl.ToolTip = "Add Item"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <tr class=""FootData"">" & vbCrLf & "                                        <td style=""width: 1%;""></td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
            Dim itemDetails As HtmlInputText = __BuildControl__control27()
            parser.AddParsedSubObject(itemDetails)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footItemId As HtmlInputHidden = __BuildControl__control28()
            parser.AddParsedSubObject(footItemId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footItem As HtmlInputHidden = __BuildControl__control29()
            parser.AddParsedSubObject(footItem)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
            Dim itemAlias As HtmlInputText = __BuildControl__control30()
            parser.AddParsedSubObject(itemAlias)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footItemAlias As HtmlInputHidden = __BuildControl__control31()
            parser.AddParsedSubObject(footItemAlias)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
            Dim itemStatus As HtmlSelect = __BuildControl__control32()
            parser.AddParsedSubObject(itemStatus)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footItemStatus As HtmlInputHidden = __BuildControl__control35()
            parser.AddParsedSubObject(footItemStatus)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 5px; text-align: center;"">" & vbCrLf & "                                            "))
            Dim addButton As ImageButton = __BuildControl__control36()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td></td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    </tbody></table>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrDentDetailsEntry() As Repeater
            Dim ctrl As Repeater = New Repeater()
            RptrDentDetailsEntry = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control26))
            ctrl.ID = "RptrDentDetailsEntry"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDetail() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidDetail = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDetail"
            ctrl.Value = "N"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMstCoords() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidMstCoords = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidMstCoords"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div id=""DivRadDetailsEntry"" style=""width: 100%; overflow-y: auto; max-height: 350px;"">" & vbCrLf & "                            "))
            Dim detailsRepeater As Repeater = __BuildControlRptrDentDetailsEntry()
            parser.AddParsedSubObject(detailsRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            "))
            Dim detail As HtmlInputHidden = __BuildControlhidDetail()
            parser.AddParsedSubObject(detail)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim mstCoords As HtmlInputHidden = __BuildControlhidMstCoords()
            parser.AddParsedSubObject(mstCoords)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "AddTooth"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As AsyncPostBackTrigger
            Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            trigger.ControlID = "Btnradtype"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim addToothTrigger As AsyncPostBackTrigger = __BuildControl__control38()
            __ctrl.Add(addToothTrigger)
            Dim radTypeTrigger As AsyncPostBackTrigger = __BuildControl__control39()
            __ctrl.Add(radTypeTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            ctrl.ID = "UpdatePanel1"
            __BuildControl__control37(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAddTooth() As Button
            Dim ctrl As Button = New Button()
            AddTooth = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AddTooth"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 35px; width: 80px; margin-left: 5px;")
            ctrl.UseSubmitBehavior = False
            ctrl.Text = "New"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRadDetSave() As Button
            Dim ctrl As Button = New Button()
            btnRadDetSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRadDetSave"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 35px; width: 80px; margin-left: 5px;")
            ctrl.UseSubmitBehavior = False
            ctrl.Text = "Save"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnView() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            btnView = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnView"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "View"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 80px; margin-left: 5px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRadDetClose() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnRadDetClose = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnRadDetClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 80px; margin-left: 5px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Close"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDummy() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnDummy = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnDummy"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 80px; display: none; visibility: hidden")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnChangeImg() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnChangeImg = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnChangeImg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 80px; display: none; visibility: hidden")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnradtype() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            Btnradtype = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "Btnradtype"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 80px; display: none; visibility: hidden")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlimgotheradvice() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            imgotheradvice = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ID = "imgotheradvice"
            ctrl.ToolTip = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 2px; position: absolute; width: 22px; height: 20px; right: 1px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13251, 1497, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    <tr class=""TableData"" style=""cursor: pointer;"">" & vbCrLf & "                                        <td style=""width: 5%; text-align: left;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control43
            Return ctrl
        End Function

        Public Sub __DataBind__control43(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control44
            Return ctrl
        End Function

        Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPdCOde"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control45
            Return ctrl
        End Function

        Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                            " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 20%; text-align: left;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control46
            Return ctrl
        End Function

        Public Sub __DataBind__control46(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.DataItem("PDC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HdnToothName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control47
            Return ctrl
        End Function

        Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PDC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 25%; text-align: left;"">" & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control48
            Return ctrl
        End Function

        Public Sub __DataBind__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(item.DataItem("PDC_ALIAS"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HdnToothNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control49
            Return ctrl
        End Function

        Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PDC_ALIAS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            <div style=""width: 75%; text-align: left; white-space: pre-line;"">" & vbCrLf & "                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control50
            Return ctrl
        End Function

        Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.SetDataBoundString(0, Convert.ToString(IIf(item.DataItem("PDC_STATUS") = "Y", "Active", "Inactive"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HdnStatus"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control51
            Return ctrl
        End Function

        Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.Value = Convert.ToString(item.DataItem("PDC_STATUS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Edit.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "EditRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "BtnEdit"
            ctrl.ToolTip = "Edit Item"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control52
            Return ctrl
        End Function

        Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As ImageButton = CType(sender, ImageButton)
            Dim item As RepeaterItem = CType(ctrl.BindingContainer, RepeaterItem)
            ctrl.CommandArgument = Convert.ToString(item.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = __BuildControl__control43()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            Dim itemId As HtmlInputHidden = __BuildControl__control44()
            parser.AddParsedSubObject(itemId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim pdCode As HtmlInputHidden = __BuildControl__control45()
            parser.AddParsedSubObject(pdCode)
            Dim toothNameCell As DataBoundLiteralControl = __BuildControl__control46()
            parser.AddParsedSubObject(toothNameCell)
            Dim toothName As HtmlInputHidden = __BuildControl__control47()
            parser.AddParsedSubObject(toothName)
            Dim toothNoCell As DataBoundLiteralControl = __BuildControl__control48()
            parser.AddParsedSubObject(toothNoCell)
            Dim toothNo As HtmlInputHidden = __BuildControl__control49()
            parser.AddParsedSubObject(toothNo)
            Dim statusCell As DataBoundLiteralControl = __BuildControl__control50()
            parser.AddParsedSubObject(statusCell)
            Dim status As HtmlInputHidden = __BuildControl__control51()
            parser.AddParsedSubObject(status)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%;"">" & vbCrLf & "                                            "))
            Dim editButton As ImageButton = __BuildControl__control52()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        " & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control53(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptView() As Repeater
            Dim ctrl As Repeater = New Repeater()
            rptView = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control41))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control42))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control53))
            ctrl.ID = "rptView"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblOPNoAdvice() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblOPNoAdvice = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblOPNoAdvice"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: red; font-size: 17px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14748, 307, True))
            Dim closeButton As ImageButton = __BuildControlimgotheradvice()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div>" & vbCrLf & "                        <div id=""IPOtherItems"" style=""width: 98%; max-height: 430px; overflow-y: auto; padding-top: 2px;"">" & vbCrLf & "                            "))
            Dim viewRepeater As Repeater = __BuildControlrptView()
            parser.AddParsedSubObject(viewRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim noAdviceLabel As HtmlGenericControl = __BuildControllblOPNoAdvice()
            parser.AddParsedSubObject(noAdviceLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    " & vbCrLf & "                    " & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatepanelother() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Updatepanelother = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40))
            ctrl.ID = "Updatepanelother"
            ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""divLoadStatus1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf & "            Refreshing...." & vbCrLf & "        </div>" & vbCrLf & "        <div id=""divErrorMessage"" style="""">" & vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim scriptManager As ScriptManager = __BuildControlScriptManager2()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim progress As UpdateProgress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15055, 387, True))
            Dim upload As FileUpload = __BuildControlImageUpload()
            parser.AddParsedSubObject(upload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim dentType As DropDownList = __BuildControlopnDentType()
            parser.AddParsedSubObject(dentType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim changeImageButton As Button = __BuildControlbtAdd()
            parser.AddParsedSubObject(changeImageButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & "        <div style=""float: left; width: 25%;"" id=""divimage"">" & vbCrLf & "            "))
            Dim chartImage As HtmlImage = __BuildControlImgRadimage()
            parser.AddParsedSubObject(chartImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim coords As HtmlInputHidden = __BuildControltxtCoords()
            parser.AddParsedSubObject(coords)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim prevPosX As HtmlInputHidden = __BuildControltxtprevposX()
            parser.AddParsedSubObject(prevPosX)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim fileName As HtmlInputHidden = __BuildControltxtFilename()
            parser.AddParsedSubObject(fileName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim fileNameStatus As HtmlInputHidden = __BuildControltxtFilenameStatus()
            parser.AddParsedSubObject(fileNameStatus)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15442, 257, True))
            Dim toothDescLabel As HtmlGenericControl = __BuildControllblToothDesc()
            parser.AddParsedSubObject(toothDescLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim toothDescText As HtmlInputText = __BuildControltxtToothDesc()
            parser.AddParsedSubObject(toothDescText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim toothDescHidden As HtmlInputHidden = __BuildControlhdnToothDesc()
            parser.AddParsedSubObject(toothDescHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim toothNoLabel As HtmlGenericControl = __BuildControllblToothNo()
            parser.AddParsedSubObject(toothNoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim toothNoText As HtmlInputText = __BuildControltxtToothNo()
            parser.AddParsedSubObject(toothNoText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim statusLabel As HtmlGenericControl = __BuildControllblRadStatus()
            parser.AddParsedSubObject(statusLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim statusSelect As HtmlSelect = __BuildControloptRadStatus()
            parser.AddParsedSubObject(statusSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim radType As HtmlInputHidden = __BuildControlhdnRadType()
            parser.AddParsedSubObject(radType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim mode As HtmlInputHidden = __BuildControlhdnMode()
            parser.AddParsedSubObject(mode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                "))
            Dim detailsPanel As UpdatePanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                <div id=""divRadDetSave"" style=""position: fixed; bottom: -5px; left: 0px; width: 100%; padding: 10px;""" & vbCrLf & "                    class=""ToolDiv"">" & vbCrLf & "                    " & vbCrLf & "                    " & vbCrLf & "                    "))
            Dim newButton As Button = __BuildControlAddTooth()
            parser.AddParsedSubObject(newButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnRadDetSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim viewButton As HtmlInputButton = __BuildControlbtnView()
            parser.AddParsedSubObject(viewButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim closeButton As HtmlButton = __BuildControlbtnRadDetClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim dummyButton As HtmlButton = __BuildControlbtnDummy()
            parser.AddParsedSubObject(dummyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim changeImgButton As HtmlButton = __BuildControlbtnChangeImg()
            parser.AddParsedSubObject(changeImgButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim radTypeButton As HtmlButton = __BuildControlBtnradtype()
            parser.AddParsedSubObject(radTypeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim otherPanel As UpdatePanel = __BuildControlUpdatepanelother()
            parser.AddParsedSubObject(otherPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""divOverlayAdvice"" class=""ui-widget-overlay ui-front"" style=""display: none; z-index: 1001;"">" & vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_dentalorderingmaster_aspx)
            Me.InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15699, 409, True))
            Dim form As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -503991200
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
