Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports CKEditor.NET

Namespace ASP
Public Class dynform_aspx
    Inherits Global.CheckListForm

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/DynForm.aspx"
        If Not __initialized Then
            Dim dependencies(1) As String
            dependencies(0) = "~/DynForm.aspx"
            dependencies(1) = "~/DynForm.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim pageTitle As New HtmlTitle()
        Dim parser As IParserAccessor = pageTitle
        parser.AddParsedSubObject(New LiteralControl("Dynamic Report"))
        Return pageTitle
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        meta.Content = "text/html; charset=utf-8"
        Return meta
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/EMRStyle.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/EMRPatientRecord.css"
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim link As New HtmlLink()
        link.Href = "css/StyleForms.css"
        CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
        CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlHead
        Dim head As New HtmlHead("head")
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(__BuildControl__control4())
        parser.AddParsedSubObject(__BuildControl__control5())
        parser.AddParsedSubObject(__BuildControl__control6())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4) & "<!--[if lt IE 9]>" & vbCrLf & Space(4) & "<script type=""text/javascript"" src=""js/iepp.js""></script>" & vbCrLf & vbTab & "<![endif]-->" & vbCrLf & Space(4) & "<style type=""text/css"">" & vbCrLf & Space(4) & "A" & vbCrLf & Space(4) & "{" & vbCrLf & Space(8) & "text-decoration:none;" & vbCrLf & Space(4) & "}" & vbCrLf & Space(4) & vbCrLf & Space(4) & "</style>" & vbCrLf & Space(4)))
        parser.AddParsedSubObject(__BuildControl__control7())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4) & "<script type=""text/javascript"" src=""js/DynForm.js""></script>" & vbCrLf))
        Return head
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "<div class=""divLoadStatus"">" & vbCrLf & Space(20) & "Processing.. Please Wait...</div>" & vbCrLf & Space(12)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgress1() As UpdateProgress
        Dim progress As New UpdateProgress()
        UpdateProgress1 = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control8)
        progress.ID = "UpdateProgress1"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtItemDesc() As CKEditorControl
        Dim editor As New CKEditorControl()
        txtItemDesc = editor
        editor.ApplyStyleSheetSkin(Me)
        editor.ID = "txtItemDesc"
        editor.Height = New Unit(150.0, UnitType.Pixel)
        editor.BasePath = "~/ckeditor"
        Return editor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOrder() As HtmlInputText
        Dim input As New HtmlInputText()
        txtOrder = input
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtOrder"
        input.MaxLength = 2
        CType(input, IAttributeAccessor).SetAttribute("style", "width:40px")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "None"
        item.Value = "N"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "Single Line Text Entry"
        item.Value = "T"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Text = "Multiple Line Text Entry"
        item.Value = "M"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Text = "Customized Text Entry"
        item.Value = "K"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "Multiple Data Single Selection"
        item.Value = "R"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Text = "Multiple Data Multiple Selection"
        item.Value = "C"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control11())
        __ctrl.Add(__BuildControl__control12())
        __ctrl.Add(__BuildControl__control13())
        __ctrl.Add(__BuildControl__control14())
        __ctrl.Add(__BuildControl__control15())
        __ctrl.Add(__BuildControl__control16())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlControlType() As DropDownList
        Dim list As New DropDownList()
        ddlControlType = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlControlType"
        CType(list, IAttributeAccessor).SetAttribute("title", "Answer Type of the Item")
        __BuildControl__control10(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCustomData() As CKEditorControl
        Dim editor As New CKEditorControl()
        txtCustomData = editor
        editor.ApplyStyleSheetSkin(Me)
        editor.ID = "txtCustomData"
        editor.Height = New Unit(150.0, UnitType.Pixel)
        editor.BasePath = "~/ckeditor"
        Return editor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMultipleData() As HtmlTextArea
        Dim area As New HtmlTextArea()
        txtMultipleData = area
        area.ID = "txtMultipleData"
        CType(area, IAttributeAccessor).SetAttribute("style", "width:90%;")
        CType(area, IAttributeAccessor).SetAttribute("maxlength", "1000")
        area.Rows = 5
        Return area
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOtherReq() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        chkOtherReq = check
        CType(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        check.ID = "chkOtherReq"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOtherCaption() As HtmlInputText
        Dim input As New HtmlInputText()
        txtOtherCaption = input
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtOtherCaption"
        CType(input, IAttributeAccessor).SetAttribute("style", "display:none;width:150px;")
        CType(input, IAttributeAccessor).SetAttribute("placeholder", "Other Caption")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkActive() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        chkActive = check
        CType(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        check.ID = "chkActive"
        check.Checked = True
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddItem() As Button
        Dim btn As New Button()
        btnAddItem = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnAddItem"
        btn.CssClass = "btnNormal"
        btn.Text = "Save"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDivClose() As Button
        Dim btn As New Button()
        btnDivClose = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnDivClose"
        btn.CssClass = "btnNormal"
        btn.Text = "Close"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivChecklistItem() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivChecklistItem = div
        div.TemplateControl = Me
        div.ID = "DivChecklistItem"
        div.Visible = False
        CType(div, IAttributeAccessor).SetAttribute("class", "divList")
        CType(div, IAttributeAccessor).SetAttribute("style", "width:98%;overflow:auto;height:94%; top:10px;left:10px")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "<table style=""background-color: #EFEFEF;width: 100%;"">" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td align=""left"" valign=""top"" colspan=""2"" style=""width:130px;"">" & vbCrLf & Space(36) & "Question Details <span style=""color: red;"">*</span>" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 63%;"">" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControltxtItemDesc())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td align=""right"" valign=""top"" style=""width: 36%;"">" & vbCrLf & Space(36) & "<table style=""width: 100%;"">" & vbCrLf & Space(40) & "<tr>" & vbCrLf & Space(44) & "<td align=""left"" valign=""middle"" style=""width: 35%;"">" & vbCrLf & Space(48) & "<span>Order<span style=""color: red;"">*</span></span>&nbsp;&nbsp;" & vbCrLf & Space(44) & "</td>" & vbCrLf & Space(44) & "<td>" & vbCrLf & Space(48)))
        parser.AddParsedSubObject(__BuildControltxtOrder())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44) & "</td>" & vbCrLf & Space(40) & "</tr>" & vbCrLf & Space(40) & "<tr>" & vbCrLf & Space(44) & "<td align=""left"">" & vbCrLf & Space(48) & "Answer Type<span style=""color: red;"">*</span>&nbsp;&nbsp;" & vbCrLf & Space(44) & "</td>" & vbCrLf & Space(44) & "<td>" & vbCrLf & Space(48)))
        parser.AddParsedSubObject(__BuildControlddlControlType())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(44) & "</td>" & vbCrLf & Space(40) & "</tr>" & vbCrLf & Space(36) & "</table>" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(28) & "</tr>" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td valign=""top"" colspan=""2"">" & vbCrLf & Space(36) & "Custom Data" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 63%;"">" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControltxtCustomData())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 36%"">" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(28) & "</tr>" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td valign=""top"" colspan=""2"">" & vbCrLf & Space(36) & "Multiple Choice Data:" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 63%;"">" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControltxtMultipleData())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 36%"">" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(28) & "</tr>" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td valign=""top"" colspan=""2"">" & vbCrLf & Space(36) & "Other Required: "))
        parser.AddParsedSubObject(__BuildControlchkOtherReq())
        parser.AddParsedSubObject(New LiteralControl(" &nbsp;&nbsp;" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControltxtOtherCaption())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td style=""width: 63%;"">" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td align=""right"" style=""width: 36%;"">" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(28) & "</tr>" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td colspan=""2"">" & vbCrLf & Space(36) & "Active "))
        parser.AddParsedSubObject(__BuildControlchkActive())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</td>" & vbCrLf & Space(24) & "</tr>" & vbCrLf & Space(24) & "<tr>" & vbCrLf & Space(28) & "<td colspan=""3"" align=""center"">" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnAddItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnDivClose())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</td>" & vbCrLf & Space(24) & "</tr>" & Space(32) & New String(ControlChars.Tab, 17) & vbCrLf & Space(20) & "</table>" & vbCrLf & Space(16)))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtChklGroup() As HtmlInputText
        Dim input As New HtmlInputText()
        txtChklGroup = input
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtChklGroup"
        CType(input, IAttributeAccessor).SetAttribute("style", "width:200px;")
        input.MaxLength = 250
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnGroupAdd() As Button
        Dim btn As New Button()
        btnGroupAdd = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnGroupAdd"
        btn.CssClass = "btnNormal"
        btn.Text = "Save"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnGroupClose() As Button
        Dim btn As New Button()
        btnGroupClose = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnGroupClose"
        btn.CssClass = "btnNormal"
        btn.Text = "Close"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivChecklistGroup() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divChecklistGroup = div
        div.TemplateControl = Me
        div.ID = "divChecklistGroup"
        div.Visible = False
        CType(div, IAttributeAccessor).SetAttribute("class", "divList")
        CType(div, IAttributeAccessor).SetAttribute("style", "width:450px;top:10%;left:35%")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "<table style=""background-color: #EFEFEF;width: 100%;"">" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td valign=""top"" colspan=""2"">" & vbCrLf & Space(36) & "Group Name <span style=""color: red;"">*</span>" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td>" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControltxtChklGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</td>" & vbCrLf & Space(24) & "</tr>" & vbCrLf & Space(24) & "<tr>" & vbCrLf & Space(28) & "<td colspan=""3"" align=""center"">" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnGroupAdd())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnGroupClose())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</td>" & vbCrLf & Space(24) & "</tr>" & Space(32) & New String(ControlChars.Tab, 17) & vbCrLf & Space(20) & "</table>" & vbCrLf & Space(16)))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormName() As HtmlInputText
        Dim input As New HtmlInputText()
        txtFormName = input
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtFormName"
        CType(input, IAttributeAccessor).SetAttribute("style", "width:200px;")
        input.MaxLength = 250
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOptOP() As HtmlInputRadioButton
        Dim radio As New HtmlInputRadioButton()
        OptOP = radio
        CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
        radio.Name = "OptOP"
        radio.ID = "OptOP"
        radio.Checked = True
        Return radio
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOptIP() As HtmlInputRadioButton
        Dim radio As New HtmlInputRadioButton()
        OptIP = radio
        CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
        radio.Name = "OptOP"
        radio.ID = "OptIP"
        Return radio
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOptOther() As HtmlInputRadioButton
        Dim radio As New HtmlInputRadioButton()
        OptOther = radio
        CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
        radio.Name = "OptOP"
        radio.ID = "OptOther"
        Return radio
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnFormAdd() As Button
        Dim btn As New Button()
        btnFormAdd = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnFormAdd"
        btn.CssClass = "btnNormal"
        btn.Text = "Save"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnFormClose() As Button
        Dim btn As New Button()
        btnFormClose = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnFormClose"
        btn.CssClass = "btnNormal"
        btn.Text = "Close"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivChecklistMaster() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divChecklistMaster = div
        div.TemplateControl = Me
        div.ID = "divChecklistMaster"
        div.Visible = False
        CType(div, IAttributeAccessor).SetAttribute("class", "divList")
        CType(div, IAttributeAccessor).SetAttribute("style", "width:450px;top:10%;left:35%")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(24) & "<table style=""background-color: #EFEFEF;width: 100%;"">" & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td valign=""top"" colspan=""2"">" & vbCrLf & Space(36) & "Form Name <span style=""color: red;"">*</span>" & vbCrLf & Space(32) & "</td>" & vbCrLf & Space(32) & "<td>" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControltxtFormName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32) & "</td>" & vbCrLf & Space(28) & "</tr>" & Space(11) & vbCrLf & Space(28) & "<tr>" & vbCrLf & Space(32) & "<td style=""width:0.2%;""></td>" & vbCrLf & Space(32) & "<td style=""width:2%"">" & vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControlOptOP())
        parser.AddParsedSubObject(New LiteralControl("<label style=""padding: 2px;"" for=""OptOP"">OP</label></td>" & vbCrLf & Space(28) & "<td style=""width:2%"">"))
        parser.AddParsedSubObject(__BuildControlOptIP())
        parser.AddParsedSubObject(New LiteralControl("<label style=""padding: 2px;"" for=""OptIP"">IP</label></td>" & vbCrLf & Space(28) & "<td>"))
        parser.AddParsedSubObject(__BuildControlOptOther())
        parser.AddParsedSubObject(New LiteralControl("<label style=""padding: 2px;"" for=""OptOther"">Other</label></td>" & vbCrLf & Space(24) & "</tr>" & vbCrLf & Space(24) & "<tr>" & vbCrLf & Space(28) & "<td colspan=""10"" align=""center"">" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnFormAdd())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlbtnFormClose())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</td>" & vbCrLf & Space(24) & "</tr>" & Space(32) & New String(ControlChars.Tab, 17) & vbCrLf & Space(20) & "</table>" & vbCrLf & Space(16)))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnEditGroup() As ImageButton
        Dim btn As New ImageButton()
        imgbtnEditGroup = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnEditGroup"
        btn.ImageUrl = "img/Tool-Edit.png"
        btn.ToolTip = "Edit Group"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnDeleteGroup() As ImageButton
        Dim btn As New ImageButton()
        imgbtnDeleteGroup = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnDeleteGroup"
        btn.ImageUrl = "img/Clear.png"
        btn.OnClientClick = "return deleteConfirm()"
        btn.ToolTip = "Delete Group"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnAddGroup() As ImageButton
        Dim btn As New ImageButton()
        imgbtnAddGroup = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnAddGroup"
        btn.ImageUrl = "img/AddMaster.png"
        btn.ToolTip = "Add Sub Group"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnAddItem() As ImageButton
        Dim btn As New ImageButton()
        imgbtnAddItem = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnAddItem"
        btn.ImageUrl = "img/Tool-Add.png"
        btn.ToolTip = "Add Question"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnEditItem() As ImageButton
        Dim btn As New ImageButton()
        imgbtnEditItem = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnEditItem"
        btn.ImageUrl = "img/Tool-Edit.png"
        btn.ToolTip = "Edit Question"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnDeleteItem() As ImageButton
        Dim btn As New ImageButton()
        imgbtnDeleteItem = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnDeleteItem"
        btn.ImageUrl = "img/Clear.png"
        btn.OnClientClick = "return deleteConfirm()"
        btn.ToolTip = "Delete Question"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnGroupCode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnGroupCode = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnGroupCode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnItemCode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnItemCode = hidden
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnItemCode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblReportTitle() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        lblReportTitle = label
        label.ID = "lblReportTitle"
        CType(label, IAttributeAccessor).SetAttribute("style", "width:730px;")
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(40) & "Dynamic Form Creation"))
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlddlChklMaster() As DropDownList
        Dim list As New DropDownList()
        ddlChklMaster = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "ddlChklMaster"
        list.AutoPostBack = True
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAddChecklist() As Button
        Dim btn As New Button()
        btnAddChecklist = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnAddChecklist"
        btn.Text = "Add Form"
        btn.CssClass = "btnNormal"
        CType(btn, IAttributeAccessor).SetAttribute("style", "width:80px")
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlrdolPage() As RadioButtonList
        Dim list As New RadioButtonList()
        rdolPage = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rdolPage"
        list.AutoPostBack = True
        list.RepeatDirection = RepeatDirection.Horizontal
        list.CssClass = "tblPage"
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgbtnAddPage() As ImageButton
        Dim btn As New ImageButton()
        imgbtnAddPage = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "imgbtnAddPage"
        btn.ImageUrl = "img/AddMaster.png"
        btn.ToolTip = "Add Page"
        CType(btn, IAttributeAccessor).SetAttribute("style", "border: 1px solid hsl(0, 0%, 83%);padding: 0px;margin-top: 6px;")
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & Space(68))
        literal.SetStaticString(1, vbCrLf & Space(64))
        AddHandler literal.DataBinding, AddressOf __DataBind__control19
        Return literal
    End Function

    Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        target.SetDataBoundString(0, Convert.ToString(Me.Eval("shtml"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControl__control19())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "lnkBtnAddGroup"
        link.Text = "Add Group"
        link.CommandName = "AddGroup"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(68) & "<div style=""padding:10px;"">" & vbCrLf & Space(72)))
        parser.AddParsedSubObject(__BuildControl__control21())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(68) & "</div>" & vbCrLf & Space(68) & vbCrLf & Space(64)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrepChecklist() As Repeater
        Dim rep As New Repeater()
        repChecklist = rep
        rep.HeaderTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control17)
        rep.ItemTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control18)
        rep.FooterTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control20)
        rep.ID = "repChecklist"
        Return rep
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClose() As Button
        Dim btn As New Button()
        btnClose = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnClose"
        btn.Text = "Close"
        btn.ToolTip = "Close"
        btn.CssClass = "btnNormal"
        btn.UseSubmitBehavior = False
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnParentGroup() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hdnParentGroup = hidden
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnParentGroup"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivEntryForm() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divEntryForm = div
        div.TemplateControl = Me
        div.ID = "divEntryForm"
        CType(div, IAttributeAccessor).SetAttribute("class", "divReportForm")
        CType(div, IAttributeAccessor).SetAttribute("style", "width:100%;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20) & "<div style=""font-size:13px;text-align:center;padding-top:1%;font-weight:bold;"">" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControllblReportTitle())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(36) & "</div>" & vbCrLf & Space(24) & "<div style=""border-bottom:solid 1px #eaeaea;background-color:#f5f5f5;padding: .5%;float: left;"">" & vbCrLf & Space(28) & "<div style=""text-align:right;float: left;"">" & vbCrLf & Space(32) & "Form List &nbsp;&nbsp;" & vbCrLf & Space(32)))
        parser.AddParsedSubObject(__BuildControlddlChklMaster())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(60)))
        parser.AddParsedSubObject(__BuildControlbtnAddChecklist())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</div>" & vbCrLf & Space(28) & "<div style=""text-align:left;float: left; padding-left:.5%; padding-top:.5%;"">" & vbCrLf & Space(32) & "Select Page" & vbCrLf & Space(36) & "&nbsp; &nbsp;" & vbCrLf & Space(28) & "</div>" & vbCrLf & Space(28) & vbCrLf & Space(28) & "<div style=""text-align:left;float: left; padding-left:.5%;"">" & vbCrLf & Space(40)))
        parser.AddParsedSubObject(__BuildControlrdolPage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(56) & "</div>" & vbCrLf & Space(56) & "<div>" & vbCrLf & Space(60)))
        parser.AddParsedSubObject(__BuildControlimgbtnAddPage())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(29) & "</div>" & vbCrLf & Space(24) & "</div>" & vbCrLf & Space(24) & "<div id=""divFormContent"" style=""position: relative; float:left; width: 100%;height: 100%;top: 10px;"">" & vbCrLf & Space(28)))
        parser.AddParsedSubObject(__BuildControlrepChecklist())
        parser.AddParsedSubObject(New LiteralControl(Space(3) & vbCrLf & Space(28) & "<div style=""text-align:center;padding:10px;top:25px;float:left;width:100%;"">" & vbCrLf & Space(40)))
        parser.AddParsedSubObject(__BuildControlbtnClose())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(36)))
        parser.AddParsedSubObject(__BuildControlhdnParentGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(28) & "</div>" & vbCrLf & Space(24) & "</div>" & vbCrLf & Space(16)))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
        parser.AddParsedSubObject(__BuildControlDivChecklistItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
        parser.AddParsedSubObject(__BuildControldivChecklistGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16)))
        parser.AddParsedSubObject(__BuildControldivChecklistMaster())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "<div id=""divLinks"" class=""divList"" style=""display:none;"">" & vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnEditGroup())
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnDeleteGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnAddGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnAddItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnEditItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlimgbtnDeleteItem())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlhdnGroupCode())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(20)))
        parser.AddParsedSubObject(__BuildControlhdnItemCode())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(16) & "</div>" & vbCrLf & Space(16)))
        parser.AddParsedSubObject(__BuildControldivEntryForm())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(12)))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control9)
        panel.ID = "UpdatePanel1"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchecklistForm() As HtmlForm
        Dim form As New HtmlForm()
        checklistForm = form
        form.ID = "checklistForm"
        form.Method = "post"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4)))
        parser.AddParsedSubObject(__BuildControlScriptManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(8) & "<center>" & vbCrLf & Space(8)))
        parser.AddParsedSubObject(__BuildControlUpdateProgress1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(8)))
        parser.AddParsedSubObject(__BuildControlUpdatePanel1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4) & "</center>" & vbCrLf & Space(4)))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As dynform_aspx)
        InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE HTML>" & vbCrLf & vbCrLf & "<html >" & vbCrLf))
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & Space(4)))
        parser.AddParsedSubObject(__BuildControlchecklistForm())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1338576734
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
