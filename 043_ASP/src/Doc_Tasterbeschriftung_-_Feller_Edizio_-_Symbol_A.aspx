<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Doc_Tasterbeschriftung - Feller Edizio - Symbol A.aspx.cs" Inherits="Panels_Computer_Assistants_Lists_Tasterbeschriftung_Feller_Edizio_Symbol_A" %>
<%@ Import Namespace="altaVio.Graphics" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>Tasterbeschriftung <%: Request.QueryString["Object"] %> <%: Request.QueryString["PosP"] %> </title>
</head>
<body>
    <form id="form1" runat="server">

    <div style="font-family:Arial; width:800px; <%= Request.QueryString["Invers"]=="True" ? "color:#FFFFFF;" : " " %> ">

        <span style=" font-weight:bold ">Tasterbeschriftung: Feller Edizio - Symbol A</span><br/>
        <span style="">Objekt: <%: Request.QueryString["Object"] %></span><br/>
        <span style="">Gebäudeteil: <%: Request.QueryString["PosP"] %> </span><br/>
        <span style="">Version: <%: Request.QueryString["Version"] %></span><br/>

        <br/>
        <div id="Entry" style=" ">


            <table style=" font-size:small;" CellPadding="2" CellSpacing="2">
                <tr style="height:<%=mmH(100)%>px">
                    <td style=" vertical-align:top; background-color:#333333; color:#FFFFFF; width:<%=mmW(10) %>px; text-align:center;">100</td>
                    <td style=" border:1px solid #888888;vertical-align:top; ;width:<%=mmW(100)%>px">
                        <table cellpadding="1" cellspacing="1">
                            <tr style="height:<%=mmH(10)%>px; text-align:center;">
            <%for (int i=10;i<=95;i+=5) {
                    int val = i * 255 / 100;
                        %>
                <span><%=Math.Round((double)i)%>%&nbsp;&nbsp;&nbsp;</span>
                <input type="radio" name="Color" value="#<%=val.ToString("x")+val.ToString("x")+val.ToString("x") %>" style="background-color:#<%=val.ToString("x")+val.ToString("x")+val.ToString("x") %>;" onclick="document.bgColor=this.value;"/>

                <%for (int ii =0; ii<= 360; ii+=15) { 
                        System.Drawing.Color c = ColorCalculations.ColorFromHSV((double)(ii), 1.0-(((double)val)/255.0), 1.0);
                        string hex = System.Drawing.ColorTranslator.ToHtml(c);

                        %>
                    <input type="radio" name="Color" value="<%=hex%>" style="background-color:<%=hex%>;" onclick="document.bgColor=this.value;"/>
                <%} %>


                <br/>
            <%} %>
                    </table>
                </td>
            </tr>
        </table>



        <%if (Request.QueryString["Invers"] != "True"){%>
            &nbsp;&nbsp;&nbsp;<a style=" font-size:small; color:#666666;" href="<%: Request.Url + "&Invers=True"%>">Inverse Schrift</a>
        <%}
            else {%>
            <script>document.bgColor = '#000000';</script>
        <%} %>
        </div>



        <%string nr;
            Scann(@"Sensors\Switch", @Request.QueryString["PosP"]);
            foreach (DictionaryEntry Loc in NrTable) 
                { 
                foreach (DictionaryEntry Dev in (SortedList)Loc.Value) {
                   string DevNr = (string)Dev.Key; %>
                <u>
                    <b><%=Loc.Key %> <%=DescTableL1[Loc.Key]%> / <%=DevNr%> <%=DescTableL2[Loc.Key+"|"+Dev.Key]%></b>
                </u><br/>&nbsp;<br/>

                <%nr = "";
                    foreach (DictionaryEntry Ch in (SortedList)Dev.Value) { 
                        string ChNr = (string)Ch.Key;
                        foreach (DictionaryEntry De in (SortedList)Ch.Value)
                        { %>
                            <Table ID="Table6" style=" font-size:small;" CellPadding="0" CellSpacing="0">
                                <tr>
                                    <td style=" vertical-align:top; width:<%=mmW(10)%>px;"><%=ChNr%></td>
                                    <%InterfacesAndClasses.HouseBaseAccess AccessTest = new InterfacesAndClasses.HouseBaseAccess( (string)De.Value);
                                    InterfacesAndClasses.HouseBaseAccess AccessTest2 = new InterfacesAndClasses.HouseBaseAccess((string)De.Value);
                                    if (nr != "") {
                                        AccessTest2 = new InterfacesAndClasses.HouseBaseAccess(nr);
                                    } %>

                                    <td style=" border:1px solid #dddddd; height:<%=mmH(6)%>px; width:<%=mmW(37)%>px;">
                                        <table cellpadding="0" cellpadding="0">
                                            <tr>
                                                <td style="width:<%=mmW(5)%>px; text-align:right; vertical-align:middle;">
                                                    <img src="<%=SmartIconHelper.CreateUrl(AccessTest, System.Web.HttpContext.Current.Application) %>" alt="" style="filter:alpha(opacity=60); <%=Request.QueryString["Invers"]=="True" ? "filter:xray;" : " " %>  opacity: 0.60;-moz-opacity:0.60" />
                                                </td>
                                                <td style="vertical-align:middle;">
                                                    <span style=" font-size:<%=mmH(2.8)%>px"><%=AccessTest.ReadText("Label_Text", AccessTest.ReadText("Description", (string)De.Key))%></span>
                                                    <span style=" font-size:<%=mmH(1.8)%>px">
                                                        <br/><%=AccessTest.ReadText("Label_AltText", "")%>
                                                    </span>
                                                </td>
                                            </tr>
                                        </table>
                                    </td>
                                    <%if (nr != "") { %>
                                    <td style=" border:1px solid #dddddd; height:<%=mmH(6)%>px; width:<%=mmW(37)%>px;">
                                        <table cellpadding="0" cellpadding="0">
                                            <tr style="vertical-align:middle;">
                                                <td style="width:<%=mmW(5)%>px; text-align:right; ">
                                                    <img src="<%=SmartIconHelper.CreateUrl(AccessTest2, System.Web.HttpContext.Current.Application) %>" alt="" style="filter:alpha(opacity=60);<%=Request.QueryString["Invers"]=="True" ? "filter:xray;" : " " %>opacity: 0.60;-moz-opacity:0.60;"/>
                                                </td>
                                                <td style="vertical-align:middle; font-family: Arial Narrow; width:<%=mmW(12)%>px;">
                                                    <span style=" font-size:<%=mmH(2.8)%>px"><%=AccessTest2.ReadText("Label_Text", AccessTest2.ReadText("Description", "?"))%></span>
                                                    <span style=" font-size:<%=mmH(1.8)%>px">
                                                        <br/><%=AccessTest2.ReadText("Label_AltText", "")%>
                                                    </span>
                                                </td>
                                                <td style="vertical-align:middle; font-family: Arial Narrow; width:<%=mmW(12)%>px; text-align:right;">
                                                    <span style=" font-size:<%=mmH(2.8)%>px"><%=AccessTest.ReadText("Label_Text", AccessTest.ReadText("Description", "?"))%></span>
                                                    <span style=" font-size:<%=mmH(1.8)%>px">
                                                        <br/><%=AccessTest.ReadText("Label_AltText", "")%>
                                                    </span>
                                                </td>
                                                <td style="width:<%=mmW(5)%>px; text-align:left;vertical-align:middle;">
                                                    <img src="<%=SmartIconHelper.CreateUrl(AccessTest, System.Web.HttpContext.Current.Application) %>" alt="" style="filter:alpha(opacity=60);<%=Request.QueryString["Invers"]=="True" ? "filter:xray;" : " " %> opacity: 1.0; -moz-opacity:1.0" />
                                                </td>
                                            </tr>
                                        </table>
                                    </td>
                                    <%nr = "";
                                    }
                                    else { %>
                                    <td style=" height:<%=mmH(6)%>px; width:<%=mmW(37)%>px;">
                                        &nbsp;
                                    </td>
                                    <%nr = (string)De.Value;
                                    }%>

                                </tr>
                            </Table>


        <%}
                    }
                }
            } %>








    </div>
</form>
</body>
</html>
