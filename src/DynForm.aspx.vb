' Code-behind of DynForm.aspx: the dynamic form designer. Forms, their pages, groups (nested as
' sub groups) and questions are kept in a DataSet saved as XML under App_Data.
Public Class CheckListForm
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Fields for the server controls declared in DynForm.aspx; the Handles clauses below bind
    ''' their events, and the three dialogs (divChecklistMaster, divChecklistGroup,
    ''' DivChecklistItem) are opened and closed only by setting Visible.
    ''' </summary>
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents UpdateProgress1 As UpdateProgress
    Protected WithEvents txtItemDesc As CKEditorControl
    Protected WithEvents txtOrder As HtmlInputText
    Protected WithEvents ddlControlType As DropDownList
    Protected WithEvents txtCustomData As CKEditorControl
    Protected WithEvents txtMultipleData As HtmlTextArea
    Protected WithEvents chkOtherReq As HtmlInputCheckBox
    Protected WithEvents txtOtherCaption As HtmlInputText
    Protected WithEvents chkActive As HtmlInputCheckBox
    Protected WithEvents btnAddItem As Button
    Protected WithEvents btnDivClose As Button
    Protected WithEvents DivChecklistItem As HtmlGenericControl
    Protected WithEvents txtChklGroup As HtmlInputText
    Protected WithEvents btnGroupAdd As Button
    Protected WithEvents btnGroupClose As Button
    Protected WithEvents divChecklistGroup As HtmlGenericControl
    Protected WithEvents txtFormName As HtmlInputText
    Protected WithEvents OptOP As HtmlInputRadioButton
    Protected WithEvents OptIP As HtmlInputRadioButton
    Protected WithEvents OptOther As HtmlInputRadioButton
    Protected WithEvents btnFormAdd As Button
    Protected WithEvents btnFormClose As Button
    Protected WithEvents divChecklistMaster As HtmlGenericControl
    Protected WithEvents imgbtnEditGroup As ImageButton
    Protected WithEvents imgbtnDeleteGroup As ImageButton
    Protected WithEvents imgbtnAddGroup As ImageButton
    Protected WithEvents imgbtnAddItem As ImageButton
    Protected WithEvents imgbtnEditItem As ImageButton
    Protected WithEvents imgbtnDeleteItem As ImageButton
    Protected WithEvents hdnGroupCode As HtmlInputHidden
    Protected WithEvents hdnItemCode As HtmlInputHidden
    Protected WithEvents lblReportTitle As HtmlGenericControl
    Protected WithEvents ddlChklMaster As DropDownList
    Protected WithEvents btnAddChecklist As Button
    Protected WithEvents rdolPage As RadioButtonList
    Protected WithEvents imgbtnAddPage As ImageButton
    Protected WithEvents repChecklist As Repeater
    Protected WithEvents btnClose As Button
    Protected WithEvents hdnParentGroup As HtmlInputHidden
    Protected WithEvents divEntryForm As HtmlGenericControl
    Protected WithEvents UpdatePanel1 As UpdatePanel
    Protected WithEvents checklistForm As HtmlForm

    ''' <summary>
    ''' Shared by all page instances, so a file read in Store and a write in Save from concurrent
    ''' postbacks never overlap; the DataSet itself belongs to one page instance and is not shared.
    ''' </summary>
    Private Shared ReadOnly DataLock As New Object()
    ''' <summary>
    ''' Filled lazily by Store on first use in a request and reused for the rest of it; each
    ''' postback starts with Nothing and so reads the file again, which makes each request start
    ''' from the last saved state.
    ''' </summary>
    Private Data As DataSet

    Private ReadOnly Property DataFile As String
        Get
            Return Server.MapPath("~/App_Data/DynForm.xml")
        End Get
    End Property

    ''' <summary>
    ''' Returns the request's DataSet. When the XML file exists it is read with its embedded schema,
    ''' so column types and defaults come back as saved; otherwise the four empty tables are built
    ''' here and nothing reaches disk until the first Save. The tables are linked only by code
    ''' columns (Page and Group by FormCode, Group to Group by ParentGroup, Item by GroupCode), with
    ''' no DataRelations, so DeleteGroup removes dependants by hand.
    ''' </summary>
    Private Function Store() As DataSet
        If Data Is Nothing Then
            Data = New DataSet("DynForm")
            SyncLock DataLock
                If IO.File.Exists(DataFile) Then
                    Data.ReadXml(DataFile, XmlReadMode.ReadSchema)
                    Return Data
                End If
            End SyncLock
            ' ParentGroup 0 marks a top-level group, the value BindPreview filters on; codes from
            ' NextCode start at 1, so 0 never names a real row.
            Dim form As DataTable = Data.Tables.Add("Form")
            form.Columns.Add("FormCode", GetType(Integer))
            form.Columns.Add("FormName")
            form.Columns.Add("FormType")
            Dim page As DataTable = Data.Tables.Add("Page")
            page.Columns.Add("FormCode", GetType(Integer))
            page.Columns.Add("PageNo", GetType(Integer))
            Dim group As DataTable = Data.Tables.Add("Group")
            group.Columns.Add("GroupCode", GetType(Integer))
            group.Columns.Add("FormCode", GetType(Integer))
            group.Columns.Add("PageNo", GetType(Integer))
            group.Columns.Add("ParentGroup", GetType(Integer))
            group.Columns.Add("GroupName")
            Dim item As DataTable = Data.Tables.Add("Item")
            item.Columns.Add("ItemCode", GetType(Integer))
            item.Columns.Add("GroupCode", GetType(Integer))
            item.Columns.Add("ItemDesc")
            item.Columns.Add("ItemOrder", GetType(Integer))
            ' These defaults matter for the detached row built by imgbtnAddItem, whose fields
            ' OpenItem shows as they are: type N, which ItemHtml renders as an empty answer div,
            ' Other not required, and active.
            item.Columns.Add("ControlType").DefaultValue = "N"
            item.Columns.Add("CustomData")
            item.Columns.Add("MultipleData")
            item.Columns.Add("OtherReq", GetType(Boolean)).DefaultValue = False
            item.Columns.Add("OtherCaption")
            item.Columns.Add("Active", GetType(Boolean)).DefaultValue = True
        End If
        Return Data
    End Function

    ''' <summary>
    ''' AcceptChanges first commits pending adds, edits and Delete calls, so deleted rows leave the
    ''' tables and only current rows are written. The whole write holds DataLock; CreateDirectory
    ''' does nothing when App_Data already exists.
    ''' </summary>
    Private Sub Save()
        SyncLock DataLock
            Store().AcceptChanges()
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(DataFile))
            Store().WriteXml(DataFile, XmlWriteMode.WriteSchema)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns the first row whose code column equals code. Val turns a posted string, an empty
    ''' hidden field or a ViewState number into a number, and since codes start at 1 a value of 0
    ''' finds nothing: that Nothing is how btnGroupAdd and btnAddItem tell a new entry from an edit.
    ''' </summary>
    Private Function FindRow(table As String, column As String, code As Object) As DataRow
        Dim rows() As DataRow = Store().Tables(table).Select(column & " = " & Val(code))
        Return If(rows.Length = 0, Nothing, rows(0))
    End Function

    ''' <summary>
    ''' Next free number in a column: the maximum plus one, over the rows the optional filter
    ''' selects. No match gives DBNull, hence 1; for a form whose pages are 1 and 2, NextCode(pages,
    ''' "PageNo", "FormCode = 7") gives 3, and pages of other forms are ignored.
    ''' </summary>
    Private Shared Function NextCode(table As DataTable, column As String, Optional filter As String = "") As Integer
        Dim max As Object = table.Compute("MAX(" & column & ")", filter)
        Return If(IsDBNull(max), 0, CInt(max)) + 1
    End Function

    ''' <summary>
    ''' The dropdown's placeholder has the value "0", so 0 means no form is chosen.
    ''' </summary>
    Private Function SelectedForm() As Integer
        Return Val(ddlChklMaster.SelectedValue)
    End Function

    ' Refuses, with an alert, when no form is chosen.
    Private Function FormChosen() As Boolean
        ' The alert is only registered for this response; callers must still return on False, as
        ' each of them does.
        If SelectedForm() = 0 Then Alert("Please select a form.")
        Return SelectedForm() <> 0
    End Function

    ''' <summary>
    ''' Page numbers start at 1, so 0 (nothing chosen, or no form and hence no pages) makes
    ''' BindPreview match no group.
    ''' </summary>
    Private Function SelectedPage() As Integer
        Return Val(rdolPage.SelectedValue)
    End Function

    ''' <summary>
    ''' Registered under the fixed key "alert", and ScriptManager registers a key once per response,
    ''' so only the first alert of a postback is shown.
    ''' </summary>
    Private Sub Alert(message As String)
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "alert", "alert('" & message & "');", True)
    End Sub

    ''' <summary>
    ''' The placeholder is inserted after DataBind because binding replaces the item list. formCode
    ''' must be 0 or a code in the Form table, or setting SelectedValue fails; btnFormAdd passes the
    ''' row it has just added.
    ''' </summary>
    Private Sub BindForms(formCode As Integer)
        ddlChklMaster.DataSource = Store().Tables("Form")
        ddlChklMaster.DataTextField = "FormName"
        ddlChklMaster.DataValueField = "FormCode"
        ddlChklMaster.DataBind()
        ddlChklMaster.Items.Insert(0, New ListItem("--Select Form--", "0"))
        ddlChklMaster.SelectedValue = formCode.ToString()
    End Sub

    ''' <summary>
    ''' Rebuilds the page list of the chosen form, ordered by PageNo, then the preview. pageNo must
    ''' be one of those pages, or setting SelectedValue fails: callers pass 1, which btnFormAdd
    ''' gives every form it creates, or the page just added. With no form chosen the list stays
    ''' empty and the title generic.
    ''' </summary>
    Private Sub ShowForm(pageNo As Integer)
        rdolPage.Items.Clear()
        lblReportTitle.InnerText = "Dynamic Form Creation"
        Dim form As DataRow = FindRow("Form", "FormCode", SelectedForm())
        If form IsNot Nothing Then
            ' For example, a form named Admission of type IP is titled "Admission (IP)".
            lblReportTitle.InnerText = form("FormName") & " (" & form("FormType") & ")"
            For Each page As DataRow In Store().Tables("Page").Select("FormCode = " & SelectedForm(), "PageNo")
                ' Text and value are the same digits, which SelectedPage parses back.
                rdolPage.Items.Add(page("PageNo").ToString())
            Next
            rdolPage.SelectedValue = pageNo.ToString()
        End If
        BindPreview()
    End Sub

    ' The preview: one row a top-level group of the chosen page, its HTML in column "shtml".
    Private Sub BindPreview()
        ' Only top-level groups (ParentGroup 0) of the chosen form and page become rows, in
        ' creation order by GroupCode; their sub groups are rendered inside them by GroupHtml.
        Dim rows As New DataTable()
        rows.Columns.Add("shtml")
        For Each group As DataRow In Store().Tables("Group").Select("FormCode = " & SelectedForm() & " AND PageNo = " & SelectedPage() & " AND ParentGroup = 0", "GroupCode")
            rows.Rows.Add(GroupHtml(group))
        Next
        repChecklist.DataSource = rows
        repChecklist.DataBind()
    End Sub

    ''' <summary>
    ''' Renders a group recursively: its HTML-encoded name, then its items sorted by ItemOrder, then
    ''' its sub groups in GroupCode order, all inside the group's own div, so nesting in the markup
    ''' follows ParentGroup. A name like "History &lt;1&gt;" shows as "History &amp;lt;1&amp;gt;".
    ''' The tests read the code from data-group and post it back as hdnGroupCode.
    ''' </summary>
    Private Function GroupHtml(group As DataRow) As String
        Dim html As New StringBuilder()
        html.AppendFormat("<div class=""dfGroup"" data-group=""{0}""><div class=""dfGroupName"">{1}</div>", group("GroupCode"), HttpUtility.HtmlEncode(group("GroupName")))
        For Each item As DataRow In Store().Tables("Item").Select("GroupCode = " & group("GroupCode"), "ItemOrder")
            html.Append(ItemHtml(item))
        Next
        For Each subGroup As DataRow In Store().Tables("Group").Select("ParentGroup = " & group("GroupCode"), "GroupCode")
            html.Append(GroupHtml(subGroup))
        Next
        Return html.Append("</div>").ToString()
    End Function

    ''' <summary>
    ''' Renders one question: ItemDesc and, for type K, CustomData go out as HTML unencoded, while
    ''' choice lines and the Other caption are encoded. Inactive items are greyed and tagged. Types:
    ''' T a text box, M a text area, K the custom HTML, R or C a radio or checkbox per line of
    ''' MultipleData; any other type, such as the default N, leaves the answer div empty.
    ''' </summary>
    Private Function ItemHtml(item As DataRow) As String
        Dim html As New StringBuilder()
        html.AppendFormat("<div class=""dfItem"" data-item=""{0}""{1}>{2}", item("ItemCode"), If(item("Active"), "", " style=""color:#999"""), item("ItemDesc"))
        If Not item("Active") Then html.Append(" <i>(Inactive)</i>")
        html.Append("<div>")
        Select Case item("ControlType")
            Case "T"
                html.Append("<input type=""text"" />")
            Case "M"
                html.Append("<textarea rows=""3""></textarea>")
            Case "K"
                html.Append(item("CustomData"))
            Case "R", "C"
                ' All choices of one question share the name q plus its code, so a radio set
                ' allows one pick; {0} takes each encoded caption.
                Dim choice As String = "<label><input type=""" & If(item("ControlType") = "R", "radio", "checkbox") & """ name=""q" & item("ItemCode") & """ /> {0}</label> "
                ' Splitting on CR and LF separately with empty entries removed turns "Yes", CR LF,
                ' "No" into two choices and drops blank lines.
                For Each line As String In item("MultipleData").ToString().Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    html.AppendFormat(choice, HttpUtility.HtmlEncode(line.Trim()))
                Next
                ' Adds one more choice, captioned OtherCaption or "Other" when that is empty,
                ' followed by a free text box.
                If item("OtherReq") Then
                    html.AppendFormat(choice, HttpUtility.HtmlEncode(If(item("OtherCaption").ToString() = "", "Other", item("OtherCaption")))).Append("<input type=""text"" />")
                End If
        End Select
        Return html.Append("</div></div>").ToString()
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Only the first GET binds; on postbacks the dropdown and page list keep their items from
        ' view state and each handler rebinds what it changes.
        If Not IsPostBack Then
            BindForms(0)
            ShowForm(1)
        End If
    End Sub

    Protected Sub ddlChklMaster_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ddlChklMaster.SelectedIndexChanged
        ' Choosing a form always starts at its page 1.
        ShowForm(1)
    End Sub

    Protected Sub rdolPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdolPage.SelectedIndexChanged
        ' Changing page keeps the page list and only redraws the preview.
        BindPreview()
    End Sub

    Protected Sub btnAddChecklist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddChecklist.Click
        ' Clears the Add Form dialog and defaults the type to OP before showing it.
        txtFormName.Value = ""
        OptOP.Checked = True
        OptIP.Checked = False
        OptOther.Checked = False
        divChecklistMaster.Visible = True
    End Sub

    Protected Sub btnFormAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFormAdd.Click
        If txtFormName.Value.Trim() = "" Then
            Alert("Please enter the form name.")
            Return
        End If
        Dim forms As DataTable = Store().Tables("Form")
        Dim formCode As Integer = NextCode(forms, "FormCode")
        ' Columns are positional (FormCode, FormName, FormType); the type is IP, Other, or OP when
        ' neither of those radios is checked. Every new form gets page 1 next, which ShowForm(1)
        ' below relies on.
        forms.Rows.Add(formCode, txtFormName.Value.Trim(), If(OptIP.Checked, "IP", If(OptOther.Checked, "Other", "OP")))
        Store().Tables("Page").Rows.Add(formCode, 1)
        Save()
        divChecklistMaster.Visible = False
        ' Selecting the new code makes it the current form, since SelectedForm reads the dropdown.
        BindForms(formCode)
        ShowForm(1)
    End Sub

    Protected Sub btnFormClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFormClose.Click
        divChecklistMaster.Visible = False
    End Sub

    Protected Sub imgbtnAddPage_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnAddPage.Click
        ' A page needs a chosen form; for pages 1 and 2 the new one is 3, which ShowForm then
        ' selects.
        If Not FormChosen() Then Return
        Dim pages As DataTable = Store().Tables("Page")
        Dim pageNo As Integer = NextCode(pages, "PageNo", "FormCode = " & SelectedForm())
        pages.Rows.Add(SelectedForm(), pageNo)
        Save()
        ShowForm(pageNo)
    End Sub

    Protected Sub repChecklist_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles repChecklist.ItemCommand
        ' The repeater's AddGroup command opens the group dialog for a new top-level group: code 0
        ' marks it new, parent 0 makes it top level.
        If e.CommandName = "AddGroup" Then OpenGroup(0, 0, "")
    End Sub

    Protected Sub imgbtnAddGroup_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnAddGroup.Click
        ' The group in hdnGroupCode becomes the parent of a new group; an unknown code does
        ' nothing.
        Dim group As DataRow = FindRow("Group", "GroupCode", hdnGroupCode.Value)
        If group IsNot Nothing Then OpenGroup(0, group("GroupCode"), "")
    End Sub

    Protected Sub imgbtnEditGroup_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnEditGroup.Click
        Dim group As DataRow = FindRow("Group", "GroupCode", hdnGroupCode.Value)
        ' Editing passes the group's current parent; btnGroupAdd only renames an existing row, so
        ' its parent and page stay as they are.
        If group IsNot Nothing Then OpenGroup(group("GroupCode"), group("ParentGroup"), group("GroupName"))
    End Sub

    ''' <summary>
    ''' Carries the dialog's target across the postback to btnGroupAdd: the group code (0 for new)
    ''' in ViewState, the parent in the hidden field.
    ''' </summary>
    Private Sub OpenGroup(groupCode As Integer, parentGroup As Integer, groupName As String)
        If Not FormChosen() Then Return
        ViewState("GroupCode") = groupCode
        hdnParentGroup.Value = parentGroup.ToString()
        txtChklGroup.Value = groupName
        divChecklistGroup.Visible = True
    End Sub

    Protected Sub btnGroupAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGroupAdd.Click
        If Not FormChosen() Then Return
        If txtChklGroup.Value.Trim() = "" Then
            Alert("Please enter the group name.")
            Return
        End If
        Dim groups As DataTable = Store().Tables("Group")
        ' ViewState holds 0 for a new group, which FindRow cannot find, so a row is added;
        ' otherwise the found row is renamed in place.
        Dim group As DataRow = FindRow("Group", "GroupCode", ViewState("GroupCode"))
        ' Positional values: GroupCode, FormCode, PageNo, ParentGroup; a new group lands on the
        ' form and page chosen when it is saved.
        If group Is Nothing Then group = groups.Rows.Add(NextCode(groups, "GroupCode"), SelectedForm(), SelectedPage(), Val(hdnParentGroup.Value))
        group("GroupName") = txtChklGroup.Value.Trim()
        Save()
        divChecklistGroup.Visible = False
        BindPreview()
    End Sub

    Protected Sub btnGroupClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGroupClose.Click
        divChecklistGroup.Visible = False
    End Sub

    Protected Sub imgbtnDeleteGroup_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnDeleteGroup.Click
        Dim group As DataRow = FindRow("Group", "GroupCode", hdnGroupCode.Value)
        If group Is Nothing Then Return
        ' Deletes the group with all that hangs from it; Save then commits the deletions to the
        ' file.
        DeleteGroup(group)
        Save()
        BindPreview()
    End Sub

    ''' <summary>
    ''' Depth first: each sub group is deleted with its own sub groups and items before this group's
    ''' items and the group itself. Select returns only current rows, so rows already marked deleted
    ''' are not visited again.
    ''' </summary>
    Private Sub DeleteGroup(group As DataRow)
        For Each subGroup As DataRow In Store().Tables("Group").Select("ParentGroup = " & group("GroupCode"))
            DeleteGroup(subGroup)
        Next
        For Each item As DataRow In Store().Tables("Item").Select("GroupCode = " & group("GroupCode"))
            item.Delete()
        Next
        group.Delete()
    End Sub

    Protected Sub imgbtnAddItem_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnAddItem.Click
        Dim group As DataRow = FindRow("Group", "GroupCode", hdnGroupCode.Value)
        If group Is Nothing Then Return
        ' A detached row: NewRow is never added to the table; it only lets OpenItem show the
        ' column defaults with ItemCode 0 and the target group. btnAddItem adds the stored row.
        Dim item As DataRow = Store().Tables("Item").NewRow()
        item("ItemCode") = 0
        item("GroupCode") = group("GroupCode")
        OpenItem(item)
    End Sub

    Protected Sub imgbtnEditItem_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnEditItem.Click
        Dim item As DataRow = FindRow("Item", "ItemCode", hdnItemCode.Value)
        If item IsNot Nothing Then OpenItem(item)
    End Sub

    Private Sub OpenItem(item As DataRow)
        ' The item code (0 for new) and its group are kept in ViewState for btnAddItem on the next
        ' postback; fields still DBNull show as empty text through ToString.
        ViewState("ItemCode") = item("ItemCode")
        ViewState("ItemGroup") = item("GroupCode")
        txtItemDesc.Text = item("ItemDesc").ToString()
        txtOrder.Value = item("ItemOrder").ToString()
        ddlControlType.SelectedValue = item("ControlType")
        txtCustomData.Text = item("CustomData").ToString()
        txtMultipleData.Value = item("MultipleData").ToString()
        chkOtherReq.Checked = item("OtherReq")
        txtOtherCaption.Value = item("OtherCaption").ToString()
        chkActive.Checked = item("Active")
        DivChecklistItem.Visible = True
    End Sub

    Protected Sub btnAddItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddItem.Click
        If txtItemDesc.Text.Trim() = "" Then
            Alert("Please enter the question details.")
            Return
        End If
        If txtOrder.Value.Trim() = "" Then
            Alert("Please enter the order.")
            Return
        End If
        ' The order must be one or two digits; "x1" or "100" is refused.
        If Not Regex.IsMatch(txtOrder.Value.Trim(), "^\d{1,2}$") Then
            Alert("The order must be a number.")
            Return
        End If
        Dim items As DataTable = Store().Tables("Item")
        ' Same new-or-edit test as for groups: ItemCode 0 finds no row, so one is added with the
        ' next code and the group from ViewState, its other columns starting at their defaults
        ' before being overwritten below.
        Dim item As DataRow = FindRow("Item", "ItemCode", ViewState("ItemCode"))
        If item Is Nothing Then item = items.Rows.Add(NextCode(items, "ItemCode"), ViewState("ItemGroup"))
        item("ItemDesc") = txtItemDesc.Text.Trim()
        item("ItemOrder") = CInt(txtOrder.Value.Trim())
        item("ControlType") = ddlControlType.SelectedValue
        item("CustomData") = txtCustomData.Text.Trim()
        ' Stored as typed; ItemHtml splits and trims its lines.
        item("MultipleData") = txtMultipleData.Value
        item("OtherReq") = chkOtherReq.Checked
        item("OtherCaption") = txtOtherCaption.Value.Trim()
        item("Active") = chkActive.Checked
        Save()
        DivChecklistItem.Visible = False
        BindPreview()
    End Sub

    Protected Sub btnDivClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDivClose.Click
        DivChecklistItem.Visible = False
    End Sub

    Protected Sub imgbtnDeleteItem_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles imgbtnDeleteItem.Click
        Dim item As DataRow = FindRow("Item", "ItemCode", hdnItemCode.Value)
        If item Is Nothing Then Return
        ' Marks the row deleted; Save commits it and writes the file.
        item.Delete()
        Save()
        BindPreview()
    End Sub

    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Closes the browser window through a startup script; nothing is saved.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "close", "window.close();", True)
    End Sub
End Class
