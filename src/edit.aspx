<%@ Page AutoEventWireup="false" Inherits="hosts_hosts_edit" %>
<%@ Register Assembly="Telerik.Web.UI" Namespace="Telerik.Web.UI" TagPrefix="telerik" %>
<!DOCTYPE html>
<html>
<head id="Head1" runat="server">
    <title>Edit Host</title>
    <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server"><asp:Literal ID="litHead" runat="server" /></telerik:RadCodeBlock>
</head>
<body>
<form id="form1" runat="server">
<telerik:RadScriptManager ID="RadScriptManager1" runat="server" />
<telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" />
<telerik:RadAjaxPanel ID="MainPanel" runat="server">
    <asp:Image ID="Image2" runat="server" AlternateText="" />
    <h2>Edit Host</h2>
    <telerik:RadTabStrip ID="RadTabStrip1" runat="server" />
    <telerik:RadMultiPage ID="RadMultiPage1" runat="server">
        <telerik:RadPageView ID="HostDetailsPage" runat="server">
            <table>
                <tr><td><asp:Label ID="Label5" runat="server" Text="Host Name:" /></td><td><asp:TextBox ID="HostName" runat="server" /></td></tr>
                <tr><td><asp:Label ID="TitleLabel" runat="server" Text="Title:" /></td><td><asp:TextBox ID="Title" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label10" runat="server" Text="Tag:" /></td><td><asp:TextBox ID="Tag" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label12" runat="server" Text="Site Location:" /></td><td><telerik:RadComboBox ID="Sites" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label1" runat="server" Text="Host Type:" /></td><td><telerik:RadComboBox ID="HostTypes" runat="server" AutoPostBack="true" /></td></tr>
                <tr><td><asp:Label ID="Label3" runat="server" Text="Operating System:" /></td><td><telerik:RadComboBox ID="OperatingSystems" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label13" runat="server" Text="Internal IP:" /></td><td><asp:TextBox ID="InternalIP" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label14" runat="server" Text="External IP:" /></td><td><asp:TextBox ID="ExternalIP" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label15" runat="server" Text="MAC Address:" /></td><td><asp:TextBox ID="MACAddress" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label18" runat="server" Text="Session Recording:" /></td><td>
                    <asp:RadioButtonList ID="SessionRecording" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="True">Yes</asp:ListItem><asp:ListItem Value="False">No</asp:ListItem></asp:RadioButtonList></td></tr>
                <tr><td><asp:Label ID="Label16" runat="server" Text="Virtual Machine:" /></td><td>
                    <asp:RadioButtonList ID="VirtualMachine" runat="server" RepeatDirection="Horizontal" AutoPostBack="true"><asp:ListItem Value="True">Yes</asp:ListItem><asp:ListItem Value="False">No</asp:ListItem></asp:RadioButtonList></td></tr>
                <tr><td><asp:Label ID="Label17" runat="server" Text="Virtual Machine Type:" /></td><td>
                    <asp:RadioButtonList ID="VirtualMachineType" runat="server" RepeatDirection="Horizontal"><asp:ListItem>Hyper-V</asp:ListItem><asp:ListItem>KVM</asp:ListItem><asp:ListItem>VMware</asp:ListItem><asp:ListItem>Xen</asp:ListItem><asp:ListItem>Other</asp:ListItem></asp:RadioButtonList></td></tr>
                <tr><td><asp:Label ID="Label4" runat="server" Text="Database Server Type:" /></td><td>
                    <telerik:RadComboBox ID="DatabaseServerType" runat="server"><Items><telerik:RadComboBoxItem Text="none" Value="" /><telerik:RadComboBoxItem Text="Microsoft SQL Server" Value="MSSQL" /><telerik:RadComboBoxItem Text="MySQL" Value="MySQL" /><telerik:RadComboBoxItem Text="Oracle" Value="Oracle" /><telerik:RadComboBoxItem Text="PostgreSQL" Value="PostgreSQL" /></Items></telerik:RadComboBox></td></tr>
                <tr><td><asp:Label ID="Label9" runat="server" Text="Database Instance / Service Name:" /></td><td><asp:TextBox ID="SQLInstanceName" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label2" runat="server" Text="Database Port Number:" /></td><td><asp:TextBox ID="DatabasePortNumber" runat="server" /></td></tr>
                <tr><td><asp:Label ID="Label11" runat="server" Text="Heartbeat (hour : minute):" /></td><td>
                    <telerik:RadComboBox ID="HeartbeatHour" runat="server"><Items><telerik:RadComboBoxItem Text="00" Value="00" /><telerik:RadComboBoxItem Text="01" Value="01" /><telerik:RadComboBoxItem Text="02" Value="02" /><telerik:RadComboBoxItem Text="03" Value="03" /><telerik:RadComboBoxItem Text="04" Value="04" /><telerik:RadComboBoxItem Text="05" Value="05" /><telerik:RadComboBoxItem Text="06" Value="06" /><telerik:RadComboBoxItem Text="07" Value="07" /><telerik:RadComboBoxItem Text="08" Value="08" /><telerik:RadComboBoxItem Text="09" Value="09" /><telerik:RadComboBoxItem Text="10" Value="10" /><telerik:RadComboBoxItem Text="11" Value="11" /><telerik:RadComboBoxItem Text="12" Value="12" /><telerik:RadComboBoxItem Text="13" Value="13" /><telerik:RadComboBoxItem Text="14" Value="14" /><telerik:RadComboBoxItem Text="15" Value="15" /><telerik:RadComboBoxItem Text="16" Value="16" /><telerik:RadComboBoxItem Text="17" Value="17" /><telerik:RadComboBoxItem Text="18" Value="18" /><telerik:RadComboBoxItem Text="19" Value="19" /><telerik:RadComboBoxItem Text="20" Value="20" /><telerik:RadComboBoxItem Text="21" Value="21" /><telerik:RadComboBoxItem Text="22" Value="22" /><telerik:RadComboBoxItem Text="23" Value="23" /></Items></telerik:RadComboBox> :
                    <telerik:RadComboBox ID="HeartbeatMinute" runat="server"><Items><telerik:RadComboBoxItem Text="00" Value="00" /><telerik:RadComboBoxItem Text="01" Value="01" /><telerik:RadComboBoxItem Text="02" Value="02" /><telerik:RadComboBoxItem Text="03" Value="03" /><telerik:RadComboBoxItem Text="04" Value="04" /><telerik:RadComboBoxItem Text="05" Value="05" /><telerik:RadComboBoxItem Text="06" Value="06" /><telerik:RadComboBoxItem Text="07" Value="07" /><telerik:RadComboBoxItem Text="08" Value="08" /><telerik:RadComboBoxItem Text="09" Value="09" /><telerik:RadComboBoxItem Text="10" Value="10" /><telerik:RadComboBoxItem Text="11" Value="11" /><telerik:RadComboBoxItem Text="12" Value="12" /><telerik:RadComboBoxItem Text="13" Value="13" /><telerik:RadComboBoxItem Text="14" Value="14" /><telerik:RadComboBoxItem Text="15" Value="15" /><telerik:RadComboBoxItem Text="16" Value="16" /><telerik:RadComboBoxItem Text="17" Value="17" /><telerik:RadComboBoxItem Text="18" Value="18" /><telerik:RadComboBoxItem Text="19" Value="19" /><telerik:RadComboBoxItem Text="20" Value="20" /><telerik:RadComboBoxItem Text="21" Value="21" /><telerik:RadComboBoxItem Text="22" Value="22" /><telerik:RadComboBoxItem Text="23" Value="23" /><telerik:RadComboBoxItem Text="24" Value="24" /><telerik:RadComboBoxItem Text="25" Value="25" /><telerik:RadComboBoxItem Text="26" Value="26" /><telerik:RadComboBoxItem Text="27" Value="27" /><telerik:RadComboBoxItem Text="28" Value="28" /><telerik:RadComboBoxItem Text="29" Value="29" /><telerik:RadComboBoxItem Text="30" Value="30" /><telerik:RadComboBoxItem Text="31" Value="31" /><telerik:RadComboBoxItem Text="32" Value="32" /><telerik:RadComboBoxItem Text="33" Value="33" /><telerik:RadComboBoxItem Text="34" Value="34" /><telerik:RadComboBoxItem Text="35" Value="35" /><telerik:RadComboBoxItem Text="36" Value="36" /><telerik:RadComboBoxItem Text="37" Value="37" /><telerik:RadComboBoxItem Text="38" Value="38" /><telerik:RadComboBoxItem Text="39" Value="39" /><telerik:RadComboBoxItem Text="40" Value="40" /><telerik:RadComboBoxItem Text="41" Value="41" /><telerik:RadComboBoxItem Text="42" Value="42" /><telerik:RadComboBoxItem Text="43" Value="43" /><telerik:RadComboBoxItem Text="44" Value="44" /><telerik:RadComboBoxItem Text="45" Value="45" /><telerik:RadComboBoxItem Text="46" Value="46" /><telerik:RadComboBoxItem Text="47" Value="47" /><telerik:RadComboBoxItem Text="48" Value="48" /><telerik:RadComboBoxItem Text="49" Value="49" /><telerik:RadComboBoxItem Text="50" Value="50" /><telerik:RadComboBoxItem Text="51" Value="51" /><telerik:RadComboBoxItem Text="52" Value="52" /><telerik:RadComboBoxItem Text="53" Value="53" /><telerik:RadComboBoxItem Text="54" Value="54" /><telerik:RadComboBoxItem Text="55" Value="55" /><telerik:RadComboBoxItem Text="56" Value="56" /><telerik:RadComboBoxItem Text="57" Value="57" /><telerik:RadComboBoxItem Text="58" Value="58" /><telerik:RadComboBoxItem Text="59" Value="59" /></Items></telerik:RadComboBox></td></tr>
                <tr><td><asp:Label ID="Label6" runat="server" Text="Remote Connection Type:" /></td><td>
                    <asp:RadioButtonList ID="RemoteConnectionType" runat="server" RepeatDirection="Horizontal" AutoPostBack="true"><asp:ListItem>RDP</asp:ListItem><asp:ListItem>SSH</asp:ListItem><asp:ListItem>Telnet</asp:ListItem><asp:ListItem>VNC</asp:ListItem><asp:ListItem>Teamviewer</asp:ListItem></asp:RadioButtonList></td></tr>
                <tr><td><asp:Label ID="Label7" runat="server" Text="Remote Connection Port Number:" /></td><td><asp:TextBox ID="RemoteConnectionPortNumber" runat="server" />
                    <div id="TelnetAlert" runat="server" visible="false"><asp:Image ID="Image5" runat="server" AlternateText="" /> Telnet sends everything, passwords too, as plain text.</div></td></tr>
                <tr><td><asp:Label ID="Label8" runat="server" Text="Remote Connection Parameters:" /></td><td><asp:TextBox ID="RemoteConnectionParameters" runat="server" /></td></tr>
            </table>
        </telerik:RadPageView>
        <telerik:RadPageView ID="NotesPage" runat="server">
            <p>Notes:<br /><asp:TextBox ID="Notes" runat="server" TextMode="MultiLine" Rows="6" Columns="60" /></p>
        </telerik:RadPageView>
    </telerik:RadMultiPage>
    <p><asp:LinkButton ID="SaveButton" runat="server" CssClass="stLink2" Text="Save" /> <asp:LinkButton ID="CancelButton" runat="server" CssClass="stLink2" Text="Cancel" CausesValidation="false" /></p>
    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="HostName" ErrorMessage="Host Name is required." Display="None" />
    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="RemoteConnectionPortNumber" ErrorMessage="Remote Connection Port Number is required." Display="None" />
    <asp:RegularExpressionValidator ID="RegularExpressionValidator2" runat="server" ControlToValidate="DatabasePortNumber" ValidationExpression="\d+" ErrorMessage="Database Port Number takes digits only." Display="None" />
    <asp:RegularExpressionValidator ID="RegularExpressionValidator1" runat="server" ControlToValidate="RemoteConnectionPortNumber" ValidationExpression="\d+" ErrorMessage="Remote Connection Port Number takes digits only." Display="None" />
    <asp:ValidationSummary ID="ValidationSummary1" runat="server" />
</telerik:RadAjaxPanel>
</form>
</body>
</html>
