' Forms: open the designer, add, choose and page forms, close.
<Collection("site")>
Public Class FormTests
    ''' <summary>
    ''' The running site shared by the "site" collection; the first test stops and starts it.
    ''' </summary>
    Private ReadOnly Site As Site

    Public Sub New(site As Site)
        Me.Site = site
    End Sub

    <Fact>
    Public Sub OpenDesigner_ListsTheSavedFormsAfterARestartAndShowsTheChosenOne()
        ' The new form's code is read from its option in the response, so the test can pick it
        ' again after the restart.
        Dim code As String = Regex.Match(New DesignerPage().AddForm("Admission", "OptIP").Html, "value=""(\d+)"">Admission<").Groups(1).Value
        ' Restarting the site shows the form was read back from the XML file, not kept in memory.
        Site.Stop()
        Site.Start()
        Dim page As New DesignerPage()
        Assert.Equal("Dynamic Form Creation", page.Title())
        page.Press("ddlChklMaster", "ddlChklMaster", code)
        Assert.Equal("Admission (IP)", page.Title())
        ' In Pages an asterisk marks the checked page; a new form has only page 1.
        Assert.Equal("1*", page.Pages())
        Assert.True(page.Shows("repChecklist_ctl01_lnkBtnAddGroup"))
    End Sub

    <Fact>
    Public Sub AddForm_SavesNameAndTypeThenListsAndChoosesItWithPageOne()
        Dim page As DesignerPage = New DesignerPage().Press("btnAddChecklist")
        Assert.True(page.Shows("divChecklistMaster"))
        ' The type radios share the name OptOP; posting OptOther as its value checks the Other
        ' option.
        page.Press("btnFormAdd", "txtFormName", "Discharge", "OptOP", "OptOther")
        Assert.False(page.Shows("divChecklistMaster"))
        Assert.Equal("Discharge (Other)", page.Title())
        Assert.Equal("1*", page.Pages())
        Assert.Matches("<option selected=""selected"" value=""\d+"">Discharge<", page.Html)
        Assert.False(page.Press("btnAddChecklist").Press("btnFormClose").Shows("divChecklistMaster"))
    End Sub

    <Fact>
    Public Sub AddForm_RefusesAnEmptyName()
        ' Counting options on fresh pages before and after shows that a refused add stores
        ' nothing.
        Dim forms As Integer = Regex.Matches(New DesignerPage().Html, "<option ").Count
        Dim page As DesignerPage = New DesignerPage().Press("btnAddChecklist").Press("btnFormAdd", "txtFormName", "  ")
        Assert.Equal("Please enter the form name.", page.Alert())
        Assert.Equal(forms, Regex.Matches(New DesignerPage().Html, "<option ").Count)
    End Sub

    <Fact>
    Public Sub ChooseFormAndPage_ThePreviewShowsThatPage()
        Dim page As DesignerPage = New DesignerPage().AddForm("Rounds").Press("imgbtnAddPage").AddGroup("On page two")
        ' The group was added while page 2, just created, was selected, so page 1 must not show
        ' it.
        page.Press("rdolPage", "rdolPage", "1")
        Assert.Equal("1*,2", page.Pages())
        Assert.DoesNotContain("On page two", page.Html)
        Dim code As String = Regex.Match(page.Html, "value=""(\d+)"">Rounds<").Groups(1).Value
        ' Choosing Rounds again resets it to page 1; picking page 2 brings its group back.
        page.AddForm("Another").Press("ddlChklMaster", "ddlChklMaster", code).Press("rdolPage", "rdolPage", "2")
        Assert.Equal("Rounds (OP)", page.Title())
        Assert.Equal("1,2*", page.Pages())
        Assert.Contains("On page two", page.Html)
    End Sub

    <Fact>
    Public Sub AddPage_GivesTheChosenFormItsNextPageOrRefusesWithoutAForm()
        Assert.Equal("1,2,3*", New DesignerPage().AddForm("Checkup").Press("imgbtnAddPage").Press("imgbtnAddPage").Pages())
        ' A fresh page has no form chosen, so adding a page is refused.
        Assert.Equal("Please select a form.", New DesignerPage().Press("imgbtnAddPage").Alert())
    End Sub

    <Fact>
    Public Sub Close_ClosesTheWindow()
        Assert.Contains("window.close();", New DesignerPage().Press("btnClose").Html)
    End Sub
End Class
