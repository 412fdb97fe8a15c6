<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="blockedipaddress.aspx.vb" Inherits="error_blockedipaddress" EnableSessionState="True" EnableEventValidation ="false" EnableViewState="True" ValidateRequest="true" ViewStateEncryptionMode="Always" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
<link rel="shortcut icon" type="image/x-icon" href="~/images/favicon.ico" />
<link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
    <title></title>
<asp:Literal ID="litHead" runat="server" />
<style type="text/css">
html, body, form 
{
height:100%;
margin:0;
padding:0;
overflow:hidden;
}

#wrapper {
width: 100%;
height: 100%;
margin: auto;
position: relative;
}

#header {
height: 72px !important;
}

#headerTable {
    height: 36px !important; /* 36 pixels less than #header  */
}

#content {
position:absolute;
top: 74px !important;
bottom: 40px !important;
width:100%;
overflow: none;
}

#footer {
height: 40px !important;
width:100%;
position:absolute;
bottom:0;
color: #fff;
}       
</style>
</head>
<body class="PageBackground">
<form id="form1" runat="server">
<telerik:RadScriptManager runat="server" id="RadScriptManager2" AsyncPostBackTimeout="3600" />
<telerik:RadCodeBlock runat="server" ID="RadCodeBlock2">
        <img id="Img1" runat="server" src="/images/logos/passwordstate_logo.png" alt="Passwordstate Home Page" style="float: left; border-style: none; margin-left: -3px; padding-right: 10px;" />   <div style="font-family: Arial; font-size: 18px; padding-top: 5px; color: black; "><asp:Image ID="Image1" runat="server" ImageUrl="~/images/black-error-16.png" ImageAlign="Baseline" />&nbsp;Blocked IP Address</div> 
                <div class="line" style="width: 220px;"></div>
                It appears your IP Address of <strong>'<%: Passwordstate.Common.GetIPAddress() %>'</strong> is on a Blocked IP Address list.  All Blocked IP Address lists must be managed by the administrator.
    </telerik:RadCodeBlock>
</form>         
</body>
</html>
