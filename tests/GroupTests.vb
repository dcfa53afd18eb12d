' Groups: add, rename, sub group, delete, and the groups of the preview.
<Collection("site")>
Public Class GroupTests
    Private ReadOnly Site As Site

    Public Sub New(site As Site)
        Me.Site = site
    End Sub

    <Fact>
    Public Sub AddGroup_SavesItToTheChosenFormAndPage()
        ' The group dialog is opened while the new page 2 is selected, so the group belongs there.
        Dim page As DesignerPage = New DesignerPage().AddForm("Groups").Press("imgbtnAddPage").Press("lnkBtnAddGroup")
        Assert.True(page.Shows("divChecklistGroup"))
        page.Press("btnGroupAdd", "txtChklGroup", "History <1>")
        Assert.False(page.Shows("divChecklistGroup"))
        ' Reopening reads the saved file; the name comes back HTML-encoded in the preview.
        Assert.NotEqual("", page.Reopen().Press("rdolPage", "rdolPage", "2").GroupCode("History &lt;1&gt;"))
        ' Close only hides the dialog.
        Assert.False(page.Press("lnkBtnAddGroup").Press("btnGroupClose").Shows("divChecklistGroup"))
    End Sub

    <Fact>
    Public Sub AddGroup_RefusesAnEmptyNameOrNoChosenForm()
        ' A fresh page has no form, so opening the group dialog is refused.
        Assert.Equal("Please select a form.", New DesignerPage().Press("lnkBtnAddGroup").Alert())
        Dim page As DesignerPage = New DesignerPage().AddForm("No groups").AddGroup(" ")
        Assert.Equal("Please enter the group name.", page.Alert())
        ' The blank name stored no group.
        Assert.DoesNotContain("dfGroup", page.Reopen().Html)
    End Sub

    <Fact>
    Public Sub EditGroup_OpensWithItsNameAndSaveRenamesIt()
        Dim page As DesignerPage = New DesignerPage().AddForm("Rename").AddGroup("Old name")
        ' Posts the group's code in hdnGroupCode, as read from the preview markup.
        page.Press("imgbtnEditGroup", "hdnGroupCode", page.GroupCode("Old name"))
        Assert.Contains("id=""txtChklGroup"" type=""text"" style=""width:200px;"" maxlength=""250"" value=""Old name""", page.Html)
        ' Saving from an edit renames the row instead of adding one, so the old name is gone.
        page = page.Press("btnGroupAdd", "txtChklGroup", "New name").Reopen()
        Assert.Equal("", page.GroupCode("Old name"))
        Assert.NotEqual("", page.GroupCode("New name"))
    End Sub

    <Fact>
    Public Sub AddSubGroup_ShowsItInsideItsParent()
        Dim page As DesignerPage = New DesignerPage().AddForm("Nested").AddGroup("Parent")
        Dim parent As String = page.GroupCode("Parent")
        page.Press("imgbtnAddGroup", "hdnGroupCode", parent)
        ' Adding under a group fills hdnParentGroup with the parent's code.
        Assert.Contains("id=""hdnParentGroup"" type=""hidden"" value=""" & parent & """", page.Html)
        page.Press("btnGroupAdd", "txtChklGroup", "Child")
        ' The child's div follows the parent's name directly, since the parent has no questions.
        Assert.Matches("data-group=""" & parent & """><div class=""dfGroupName"">Parent</div><div class=""dfGroup"" data-group=""\d+""><div class=""dfGroupName"">Child<", page.Reopen().Html)
    End Sub

    <Fact>
    Public Sub DeleteGroup_RemovesItWithItsSubGroupsAndTheirQuestions()
        Dim page As DesignerPage = New DesignerPage().AddForm("Delete").AddGroup("Doomed").AddGroup("Kept")
        Dim doomed As String = page.GroupCode("Doomed")
        page.Press("imgbtnAddGroup", "hdnGroupCode", doomed).Press("btnGroupAdd", "txtChklGroup", "Doomed child")
        ' A question in the child group shows that the delete also reaches the items of sub
        ' groups.
        page.Press("imgbtnAddItem", "hdnGroupCode", page.GroupCode("Doomed child")).Press("btnAddItem", "txtItemDesc", "Doomed question", "txtOrder", "1")
        page.Press("imgbtnDeleteGroup", "hdnGroupCode", doomed)
        Assert.DoesNotContain("Doomed", page.Reopen().Html)
        Assert.NotEqual("", page.GroupCode("Kept"))
        ' The file check shows the deleted rows were not written.
        Assert.DoesNotContain("Doomed", File.ReadAllText(Site.DataFile))
    End Sub
End Class
