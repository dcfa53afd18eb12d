' Drives DynForm.aspx over HTTP as a browser does: GET it, then post the form back with the values of
' its fields (hidden, text, ticked boxes, text areas, chosen options) and the control that is pressed.
Public Class DesignerPage
    Private Shared ReadOnly Client As New HttpClient()
    Public Html As String

    Public Sub New()
        Html = Client.GetStringAsync(Site.Url).Result
    End Sub

    ' Presses a button, an image button or a postback control by its ID (the postback target that the
    ' page renders for it), after setting the given name / value pairs; a value of Nothing clears the field.
    Public Function Press(control As String, ParamArray pairs() As String) As DesignerPage
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input [^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            Dim type As String = Attribute(input.Value, "type")
            If name = "" OrElse type = "image" OrElse type = "submit" OrElse type = "button" Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not input.Value.Contains("checked=""checked""") Then Continue For
            form(name) = If(type = "checkbox", "on", Attribute(input.Value, "value"))
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea [^>]*name=""([^""]+)""[^>]*>\r?\n?([^<]*)</textarea>")
            form(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
        For Each list As Match In Regex.Matches(Html, "<select name=""([^""]+)""(.*?)</select>", RegexOptions.Singleline)
            form(list.Groups(1).Value) = Regex.Match(list.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
        Next
        If Html.Contains("type=""image"" name=""" & control & """") Then
            form(control & ".x") = "1"
            form(control & ".y") = "1"
        ElseIf Html.Contains("type=""submit"" name=""" & control & """") Then
            form(control) = "Save"
        Else
            Dim target As Match = Regex.Match(Html, "__doPostBack\(\\?&#39;((?:\w+\$)*" & control & ")\\?&#39;")
            form("__EVENTTARGET") = If(target.Success, target.Groups(1).Value, control)
        End If
        For i As Integer = 0 To pairs.Length - 1 Step 2
            form.Remove(pairs(i))
            If pairs(i + 1) IsNot Nothing Then form(pairs(i)) = pairs(i + 1)
        Next
        Dim response As HttpResponseMessage = Client.PostAsync(Site.Url, New FormUrlEncodedContent(form)).Result
        Html = response.Content.ReadAsStringAsync().Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return Me
    End Function

    ' Adds a form through the Add Form dialog; the new form is chosen.
    Public Function AddForm(name As String, Optional type As String = "OptOP") As DesignerPage
        Return Press("btnAddChecklist").Press("btnFormAdd", "txtFormName", name, "OptOP", type)
    End Function

    ' The page opened anew, with the same form chosen.
    Public Function Reopen() As DesignerPage
        Dim form As String = Regex.Match(Html, "name=""ddlChklMaster"".*?<option selected=""selected"" value=""(\d+)""", RegexOptions.Singleline).Groups(1).Value
        Return New DesignerPage().Press("ddlChklMaster", "ddlChklMaster", form)
    End Function

    ' Adds a top-level group to the chosen form and page.
    Public Function AddGroup(name As String) As DesignerPage
        Return Press("lnkBtnAddGroup").Press("btnGroupAdd", "txtChklGroup", name)
    End Function

    Private Shared Function Attribute(tag As String, name As String) As String
        Return WebUtility.HtmlDecode(Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value)
    End Function

    Public Function Alert() As String
        Return Regex.Match(Html, "alert\('([^']*)'\)").Groups(1).Value
    End Function

    Public Function Title() As String
        Return Regex.Match(Html, "id=""lblReportTitle""[^>]*>([^<]*)<").Groups(1).Value.Trim()
    End Function

    Public Function Pages() As String
        Return String.Join(",", Regex.Matches(Html, "name=""rdolPage"" value=""(\d+)""( checked)?").Select(Function(m) m.Groups(1).Value & If(m.Groups(2).Success, "*", "")))
    End Function

    Public Function Shows(id As String) As Boolean
        Return Html.Contains("id=""" & id & """")
    End Function

    Public Function GroupCode(name As String) As String
        Return Regex.Match(Html, "data-group=""(\d+)""><div class=""dfGroupName"">" & Regex.Escape(name) & "<").Groups(1).Value
    End Function

    Public Function ItemCode(details As String) As String
        Return Regex.Match(Html, "data-item=""(\d+)""[^>]*>" & Regex.Escape(details)).Groups(1).Value
    End Function
End Class
