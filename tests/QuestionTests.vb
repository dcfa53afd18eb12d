' Questions: add, edit and delete questions, and their answers in the preview.
<Collection("site")>
Public Class QuestionTests
    ' A new form with one group, and the code of that group.
    Private Shared Function FormWithGroup(name As String, ByRef group As String) As DesignerPage
        ' Each test makes its own form, so the preview holds only this test's group and questions.
        Dim page As DesignerPage = New DesignerPage().AddForm(name).AddGroup("Questions")
        group = page.GroupCode("Questions")
        Return page
    End Function

    <Fact>
    Public Sub AddQuestion_SavesItWithItsChoices()
        Dim group As String = Nothing
        Dim page As DesignerPage = FormWithGroup("Add question", group).Press("imgbtnAddItem", "hdnGroupCode", group)
        Assert.True(page.Shows("DivChecklistItem"))
        ' A radio question with two choice lines and an Other choice; "on" is what a ticked
        ' checkbox posts.
        page.Press("btnAddItem", "txtItemDesc", "<b>Smoker?</b>", "txtOrder", "1", "ddlControlType", "R", "txtMultipleData", "Yes" & vbCrLf & "No", "chkOtherReq", "on", "txtOtherCaption", "Sometimes")
        Assert.False(page.Shows("DivChecklistItem"))
        page = page.Reopen()
        ' The description is stored and rendered as HTML, so the item is found by its raw markup.
        Dim code As String = page.ItemCode("<b>Smoker?</b>")
        Dim choice As String = "<label><input type=""radio"" name=""q" & code & """ /> "
        ' One radio per line in order, then the Other caption with its text box, all named q plus
        ' the item code.
        Assert.Contains("<b>Smoker?</b><div>" & choice & "Yes</label> " & choice & "No</label> " & choice & "Sometimes</label> <input type=""text"" /></div>", page.Html)
        Assert.False(page.Press("imgbtnAddItem", "hdnGroupCode", group).Press("btnDivClose").Shows("DivChecklistItem"))
    End Sub

    <Fact>
    Public Sub EditQuestion_OpensFilledAndSaveUpdatesIt()
        Dim group As String = Nothing
        Dim page As DesignerPage = FormWithGroup("Edit question", group).Press("imgbtnAddItem", "hdnGroupCode", group)
        ' A checkbox question with Other required but no caption, so the edit dialog can be
        ' checked field by field.
        page.Press("btnAddItem", "txtItemDesc", "Allergies?", "txtOrder", "4", "ddlControlType", "C", "txtMultipleData", "Dust", "chkOtherReq", "on")
        page.Press("imgbtnEditItem", "hdnItemCode", page.ItemCode("Allergies?"))
        Assert.Matches("name=""txtItemDesc""[^>]*>\s*Allergies\?</textarea>", page.Html)
        Assert.Contains("value=""4""", page.Html)
        Assert.Contains("<option selected=""selected"" value=""C"">", page.Html)
        Assert.Contains("id=""chkOtherReq"" type=""checkbox"" checked=""checked""", page.Html)
        ' Other fields post as the edit dialog rendered them; removing chkActive posts it
        ' unticked, so the question turns inactive.
        page.Press("btnAddItem", "txtItemDesc", "Known allergies?", "chkActive", Nothing)
        ' Inactive: greyed, tagged, and still a checkbox question.
        Assert.Contains("style=""color:#999"">Known allergies? <i>(Inactive)</i><div><label><input type=""checkbox""", page.Reopen().Html)
        ' The response to the save shows only the new description.
        Assert.DoesNotContain("Allergies?", page.Html)
    End Sub

    <Fact>
    Public Sub DeleteQuestion_RemovesIt()
        Dim group As String = Nothing
        Dim page As DesignerPage = FormWithGroup("Delete question", group).Press("imgbtnAddItem", "hdnGroupCode", group)
        page.Press("btnAddItem", "txtItemDesc", "Remove me", "txtOrder", "1")
        ' The item's code is read from its data-item attribute and posted in hdnItemCode.
        page.Press("imgbtnDeleteItem", "hdnItemCode", page.ItemCode("Remove me"))
        Assert.DoesNotContain("Remove me", page.Reopen().Html)
    End Sub

    <Fact>
    Public Sub AddQuestion_RefusesEmptyDetailsOrOrderAndAnOrderThatIsNoNumber()
        Dim group As String = Nothing
        Dim page As DesignerPage = FormWithGroup("Refused question", group).Press("imgbtnAddItem", "hdnGroupCode", group)
        ' Each refusal shows its alert; the reopened page then shows that none of them stored a
        ' question.
        Assert.Equal("Please enter the question details.", page.Press("btnAddItem", "txtItemDesc", " ", "txtOrder", "1").Alert())
        Assert.Equal("Please enter the order.", page.Press("btnAddItem", "txtItemDesc", "Age", "txtOrder", "").Alert())
        Assert.Equal("The order must be a number.", page.Press("btnAddItem", "txtItemDesc", "Age", "txtOrder", "x1").Alert())
        Assert.DoesNotContain("dfItem", page.Reopen().Html)
    End Sub

    <Fact>
    Public Sub Preview_ShowsEachAnswerTypeInOrder()
        Dim group As String = Nothing
        Dim page As DesignerPage = FormWithGroup("Answer types", group)
        ' Questions are added in reverse of their order, so the preview must sort by ItemOrder,
        ' not creation; CustomData is posted for all but rendered only for type K.
        For Each question As String() In {({"Custom", "5", "K"}), ({"Notes", "4", "M"}), ({"Name", "3", "T"}), ({"Heading", "2", "N"})}
            page.Press("imgbtnAddItem", "hdnGroupCode", group).Press("btnAddItem", "txtItemDesc", question(0), "txtOrder", question(1), "ddlControlType", question(2), "txtCustomData", "<em>Custom data</em>")
        Next
        ' Heading (type N, order 2) comes first with an empty answer div, then Name, Notes and
        ' Custom by orders 3, 4 and 5.
        Assert.Contains(">Heading<div></div></div><div class=""dfItem"" data-item=""" & page.ItemCode("Name") & """>Name<div><input type=""text"" /></div></div>" &
                        "<div class=""dfItem"" data-item=""" & page.ItemCode("Notes") & """>Notes<div><textarea rows=""3""></textarea></div></div>" &
                        "<div class=""dfItem"" data-item=""" & page.ItemCode("Custom") & """>Custom<div><em>Custom data</em></div></div>", page.Reopen().Html)
    End Sub
End Class
