<%@ Page Language="VB" AutoEventWireup="false" CodeFile="DynForm.aspx.vb" Inherits="CheckListForm" %>
<!DOCTYPE HTML>

<html >
<head runat="server">
    <title>Dynamic Report</title>
    <meta http-equiv="Content-Type" content="text/html; charset=utf-8" />
    <link href="css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <!--[if lt IE 9]>
    <script type="text/javascript" src="js/iepp.js"></script>
	<![endif]-->
    <style type="text/css">
    A
    {
        text-decoration:none;
    }
    
    </style>
    <link type="text/css" rel="stylesheet" href="css/StyleForms.css" />
    <script type="text/javascript" src="js/DynForm.js"></script>
</head>
<body>
    <form id="checklistForm" runat="server" method="post">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
        <center>
        <asp:UpdateProgress ID="UpdateProgress1" runat="server">
            <ProgressTemplate>
                <div class="divLoadStatus">
                    Processing.. Please Wait...</div>
            </ProgressTemplate>
        </asp:UpdateProgress>
        <asp:UpdatePanel runat="server" ID="UpdatePanel1">
            <ContentTemplate>
                <div id="DivChecklistItem" runat="server" class="divList" visible="false" style="width:98%;overflow:auto;height:94%; top:10px;left:10px">
                        <table style="background-color: #EFEFEF;width: 100%;">
                            <tr>
                                <td align="left" valign="top" colspan="2" style="width:130px;">
                                    Question Details <span style="color: red;">*</span>
                                </td>
                                <td style="width: 63%;">
                                    <asp:CKEditorControl ID="txtItemDesc" runat="server" Height="150px" BasePath="~/ckeditor"></asp:CKEditorControl>
                                </td>
                                <td align="right" valign="top" style="width: 36%;">
                                    <table style="width: 100%;">
                                        <tr>
                                            <td align="left" valign="middle" style="width: 35%;">
                                                <span>Order<span style="color: red;">*</span></span>&nbsp;&nbsp;
                                            </td>
                                            <td>
                                                <input type="text" id="txtOrder" runat="server" maxlength="2" style="width: 40px" />
                                            </td>
                                        </tr>
                                        <tr>
                                            <td align="left">
                                                Answer Type<span style="color: red;">*</span>&nbsp;&nbsp;
                                            </td>
                                            <td>
                                                <asp:DropDownList ID="ddlControlType" runat="server" title="Answer Type of the Item">
                                                    <asp:ListItem Text="None" Value="N"></asp:ListItem>
                                                    <asp:ListItem Text="Single Line Text Entry" Value="T"></asp:ListItem>
                                                    <asp:ListItem Text="Multiple Line Text Entry" Value="M"></asp:ListItem>
                                                    <asp:ListItem Text="Customized Text Entry" Value="K"></asp:ListItem>
                                                    <asp:ListItem Text="Multiple Data Single Selection" Value="R"></asp:ListItem>
                                                    <asp:ListItem Text="Multiple Data Multiple Selection" Value="C"></asp:ListItem>
                                                </asp:DropDownList>
                                            </td>
                                        </tr>
                                    </table>
                                </td>
                            </tr>
                            <tr>
                                <td valign="top" colspan="2">
                                    Custom Data
                                </td>
                                <td style="width: 63%;">
                                    <asp:CKEditorControl ID="txtCustomData" runat="server" Height="150px" BasePath="~/ckeditor"></asp:CKEditorControl>
                                </td>
                                <td style="width: 36%">
                                </td>
                            </tr>
                            <tr>
                                <td valign="top" colspan="2">
                                    Multiple Choice Data:
                                </td>
                                <td style="width: 63%;">
                                    <textarea id="txtMultipleData" runat="server" style="width:90%;" maxlength="1000" rows="5"></textarea>
                                </td>
                                <td style="width: 36%">
                                </td>
                            </tr>
                            <tr>
                                <td valign="top" colspan="2">
                                    Other Required: <input type="checkbox" runat="server" id="chkOtherReq" /> &nbsp;&nbsp;
                                <input type="text" id="txtOtherCaption" runat="server" style="display:none;width:150px;" placeholder="Other Caption"/>
                                </td>
                                <td style="width: 63%;">
                                </td>
                                <td align="right" style="width: 36%;">
                                </td>
                            </tr>
                            <tr>
                                <td colspan="2">
                                    Active <input type="checkbox" runat="server" id="chkActive" checked="true" />
                            </td>
                        </tr>
                        <tr>
                            <td colspan="3" align="center">
                                <asp:Button ID="btnAddItem" runat="server" CssClass="btnNormal" Text="Save" />
                                <asp:Button ID="btnDivClose" runat="server" CssClass="btnNormal" Text="Close" />
                            </td>
                        </tr>                                				
                    </table>
                </div>
                <div id="divChecklistGroup" runat="server" class="divList" visible="false" style="width:450px;top:10%;left:35%">
                        <table style="background-color: #EFEFEF;width: 100%;">
                            <tr>
                                <td valign="top" colspan="2">
                                    Group Name <span style="color: red;">*</span>
                                </td>
                                <td>
                                    <input type="text" id="txtChklGroup" runat="server" style="width:200px;" maxlength="250" />
                            </td>
                        </tr>
                        <tr>
                            <td colspan="3" align="center">
                                <asp:Button ID="btnGroupAdd" runat="server" CssClass="btnNormal" Text="Save" />
                                <asp:Button ID="btnGroupClose" runat="server" CssClass="btnNormal" Text="Close" />
                            </td>
                        </tr>                                				
                    </table>
                </div>
                <div id="divChecklistMaster" runat="server" class="divList" visible="false" style="width:450px;top:10%;left:35%">
                        <table style="background-color: #EFEFEF;width: 100%;">
                            <tr>
                                <td valign="top" colspan="2">
                                    Form Name <span style="color: red;">*</span>
                                </td>
                                <td>
                                    <input type="text" id="txtFormName" runat="server" style="width:200px;" maxlength="250" />
                                </td>
                            </tr>           
                            <tr>
                                <td style="width:0.2%;"></td>
                                <td style="width:2%">
                                    <input type="radio" runat="server" id="OptOP" name="OptOP" checked="checked" /><label style="padding: 2px;" for="OptOP">OP</label></td>
                            <td style="width:2%"><input type="radio" runat="server" id="OptIP" name="OptOP" /><label style="padding: 2px;" for="OptIP">IP</label></td>
                            <td><input type="radio" runat="server" id="OptOther" name="OptOP" /><label style="padding: 2px;" for="OptOther">Other</label></td>
                        </tr>
                        <tr>
                            <td colspan="10" align="center">
                                <asp:Button ID="btnFormAdd" runat="server" CssClass="btnNormal" Text="Save" />
                                <asp:Button ID="btnFormClose" runat="server" CssClass="btnNormal" Text="Close" />
                            </td>
                        </tr>                                				
                    </table>
                </div>
                <div id="divLinks" class="divList" style="display:none;">
                    <asp:ImageButton ID="imgbtnEditGroup" runat="server" ImageUrl="img/Tool-Edit.png"
                            ToolTip="Edit Group" /> 
                    <asp:ImageButton ID="imgbtnDeleteGroup" runat="server" ImageUrl="img/Clear.png" OnClientClick="return deleteConfirm()"
                            ToolTip="Delete Group" />
                    <asp:ImageButton ID="imgbtnAddGroup" runat="server" ImageUrl="img/AddMaster.png"
                            ToolTip="Add Sub Group" />
                    <asp:ImageButton ID="imgbtnAddItem" runat="server" ImageUrl="img/Tool-Add.png"
                            ToolTip="Add Question" />
                    <asp:ImageButton ID="imgbtnEditItem" runat="server" ImageUrl="img/Tool-Edit.png"
                            ToolTip="Edit Question" />
                    <asp:ImageButton ID="imgbtnDeleteItem" runat="server" ImageUrl="img/Clear.png" OnClientClick="return deleteConfirm()"
                            ToolTip="Delete Question" />
                    <input id="hdnGroupCode" type="hidden" runat="server" />
                    <input id="hdnItemCode" type="hidden" runat="server" />
                </div>
                <div id="divEntryForm" runat="server" class="divReportForm" style="width:100%;">
                    <div style="font-size:13px;text-align:center;padding-top:1%;font-weight:bold;">
                                <label id="lblReportTitle" runat="server" style="width:730px;">
                                        Dynamic Form Creation</label>
                                    </div>
                        <div style="border-bottom:solid 1px #eaeaea;background-color:#f5f5f5;padding: .5%;float: left;">
                            <div style="text-align:right;float: left;">
                                Form List &nbsp;&nbsp;
                                <asp:DropDownList ID="ddlChklMaster" runat="server" AutoPostBack="true">
                                </asp:DropDownList>
                                <asp:Button ID="btnAddChecklist" runat="server" Text="Add Form" CssClass="btnNormal" 
                                    style="width:80px" />
                            </div>
                            <div style="text-align:left;float: left; padding-left:.5%; padding-top:.5%;">
                                Select Page
                                    &nbsp; &nbsp;
                            </div>
                            
                            <div style="text-align:left;float: left; padding-left:.5%;">
                                        <asp:RadioButtonList ID="rdolPage" runat="server" RepeatDirection="Horizontal" AutoPostBack="True" CssClass="tblPage">
                                        </asp:RadioButtonList>
                            </div>
                            <div>
                            <asp:ImageButton ID="imgbtnAddPage" runat="server" ImageUrl="img/AddMaster.png"
                            ToolTip="Add Page" 
                                                    Style="border: 1px solid hsl(0, 0%, 83%);padding: 0px;margin-top: 6px;" />
                             </div>
                        </div>
                        <div id="divFormContent" style="position: relative; float:left; width: 100%;height: 100%;top: 10px;">
                            <asp:Repeater ID="repChecklist" runat="server">
                                <HeaderTemplate></HeaderTemplate>
                                <ItemTemplate>
                                                                    <%# Eval("shtml") %>
                                                                </ItemTemplate>
                                <FooterTemplate>
                                                                    <div style="padding:10px;">
                                                                        <asp:LinkButton ID="lnkBtnAddGroup" runat="server" Text="Add Group" 
                                    CommandName="AddGroup"></asp:LinkButton>
                                                                    </div>
                                                                    
                                                                </FooterTemplate>
                            </asp:Repeater>   
                            <div style="text-align:center;padding:10px;top:25px;float:left;width:100%;">
                                        <asp:Button ID="btnClose" runat="server" Text="Close" ToolTip="Close" 
                                            CssClass="btnNormal" UseSubmitBehavior="false" />
                                    <input type="hidden" runat="server" id="hdnParentGroup" />
                            </div>
                        </div>
                </div>
            </ContentTemplate>
        </asp:UpdatePanel>
    </center>
    </form>
</body>
</html>
