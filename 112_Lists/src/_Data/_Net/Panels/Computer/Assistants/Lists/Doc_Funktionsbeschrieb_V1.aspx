<%@ Page Language="C#" AutoEventWireup="true" CodeFile="Doc_Funktionsbeschrieb V1.aspx.cs" Inherits="Panels_Computer_Assistants_Lists_Doc_Funktionsbeschrieb_V1" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title><% Response.Write("Funktionsbeschrieb ");Response.Write(Request.QueryString["Object"]);Response.Write(" ");Response.Write(Request.QueryString["PosP"]);Response.Write(" ");Response.Write(Request.QueryString["Version"]); %></title>
</head>
<body>
    <form id="form1" runat="server">

    <div class="generalDiv">

      <table class="assistantTable" cellpadding="0" cellspacing="0">
        <tr>
          <td>
          

      <table class="assistantFields">
          <tr>
            <td>
            <hr/>
            </td>
            <td>Funktionsbeschrieb <%Response.Write(Request.QueryString["Object"]); %></td>
          </tr>
          <tr>
            <td style=" border:1px solid #dddddd;"><sup>Gebäudeteil:</sup>&nbsp;<%Response.Write(Request.QueryString["PosP"]); %></td>
            <td style=" border:1px solid #dddddd; "><sup>Version:</sup>&nbsp;<%Response.Write(Request.QueryString["Version"]); %></td>
            <td style=" border:1px solid #dddddd;color:red;"><a href="javascript:window.open('', '_self', '');window.close();" >Close Window</a></td>
            <td style=" border:1px solid #dddddd;"><a href="javascript:window.print();" >Print this page</a></td>
          </tr>
        </table>


          </td>
        </tr>
        <tr>
          <td>
          



      <Table align="center" style="border:1px solid #dddddd;width:100%;">
    
    <Caption><%Response.Write(Request.QueryString["PosP"]); %></Caption>
  
        <thead>
            <tr>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="2">Ebene</th>
            <th style="border:1px solid #dddddd;text-align:center;width:70%;" rowspan="1" colspan="2">Bezeichnugen</th>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="solo" colspan="1">Icon</th>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1">Beschreibung &amp; Funktion</th>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1" colspan="2">KNX-Adressen</th>
      
            </tr>
            <tr>

        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1">Hauptkriterium</th>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1">Unterkriterium</th>
        
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1">CbusDevice</th>
        <th style="border:1px solid #dddddd;text-align:center;" rowspan="1">FbusDevice</th>
            </tr>
        </thead>

  <tbody> 


     <% System.Collections.SortedList strTest = new System.Collections.SortedList();
        Scann(@"Actors\Dimmer", Request.QueryString["PosP"]);
        string strLevel1;
        string strLevel2;
        string strLevel3;

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key; 
                %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;vertical-align:top; background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;color:#888888;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;color:#888888;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>

        <% Scann(@"Actors\Relais", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        
 
        <% Scann(@"Actors\Shutter", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        
 
        <% Scann(@"Actors\Whiteware", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        
 
        <% Scann(@"Actors\Directors", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        


        <% Scann(@"Sensors\RCU", Request.QueryString["PosP"]);
            Scann(@"Actors\RCUSender", Request.QueryString["PosP"],false);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="4" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>

                <td style=" border:1px solid #dddddd;vertical-align:top; width:95%;" colspan="3" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                </tr>


             <%}
                    }
               }
           }%>
        

        <% Scann(@"Sensors\Switch", Request.QueryString["PosP"]);
            Scann(@"Actors\Indicators", Request.QueryString["PosP"], false);
            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="2" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="4" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>

                <td style=" border:1px solid #dddddd;vertical-align:top;" >
                    
                    <img src="<%= SmartIconHelper.CreateUrl(NewObject, HttpContext.Current.Application) %>"/>

                </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; width:95%;" colspan="3" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                </tr>


             <%}
                    }
               }
           }%>



        <% Scann(@"Sensors\Meteo", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        
 
        <% Scann(@"Sensors\Detectors", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        

        <% Scann(@"Sensors\Alarm", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="6" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strText); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>
                <td style=" border:1px solid #dddddd;vertical-align:top;width:95%;" colspan="1" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;" ><%Response.Write(NewObject.ReadText("PDT_CDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_CDev_Ch_Num", "-")); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top; font-size:x-small;"><%Response.Write(NewObject.ReadText("PDT_FDev_Location_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Device_Num", "-") + "&nbsp;" + NewObject.ReadText("PDT_FDev_Ch_Num", "-")); %></td>
               </tr>


             <%}
                    }
               }
           }%>
        

        <% Scann(@"Sensors\Reader", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="4" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>

                <td style=" border:1px solid #dddddd;vertical-align:top; width:95%;" colspan="3" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                </tr>


             <%}
                    }
               }
           }%>
        

        <% Scann(@"Sensors\Cameras", Request.QueryString["PosP"]);

            foreach (System.Collections.DictionaryEntry ItemLevel1 in NrTable)
            {
                strLevel1 = (string)ItemLevel1.Key;
        %>
            <tr>
            <td style="border:1px solid #eeeeee;color:#888888;" colspan="1" ><%Response.Write(ItemLevel1.Key); %></td>
            <td style="border:1px solid #eeeeee;color:#888888;background-color:#eeeeee;" colspan="5" ><%Response.Write(DescTableL1[ItemLevel1.Key]);%></td>
            </tr>

             <%foreach (System.Collections.DictionaryEntry ItemLevel2 in (System.Collections.SortedList)ItemLevel1.Value)
               {
                   strLevel2 = (string)ItemLevel2.Key; %>
                <tr>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;"><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;" colspan="1" ><%Response.Write(ItemLevel2.Key); %></td>
                <td style=" border:1px solid #eeeeee;color:#888888;vertical-align:top;background-color:#eeeeee;" colspan="4" ><%Response.Write(DescTableL2[ItemLevel1.Key + "|" + ItemLevel2.Key]);%></td>
                </tr>
            
          <% foreach (System.Collections.DictionaryEntry ItemLevel3 in (System.Collections.SortedList)ItemLevel2.Value)
             {
                 strLevel3 = (string)ItemLevel3.Key;
                 string strText = (string)DescTableL3[ItemLevel1.Key + "|" + ItemLevel2.Key+"|"+ItemLevel3.Key];
                 
                 foreach (System.Collections.DictionaryEntry ItemObject in (System.Collections.SortedList)ItemLevel3.Value)
                 {%>
                <tr>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel1); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel2); %></td>
                <td style=" border:1px solid #dddddd;vertical-align:top;" ><%Response.Write(strLevel3); %></td>
                <% InterfacesAndClasses.HouseBaseAccess NewObject  = new InterfacesAndClasses.HouseBaseAccess((string)ItemObject.Value);
              %>

                <td style=" border:1px solid #dddddd;vertical-align:top; width:95%;" colspan="3" >
                  <%Response.Write(NewObject.ReadText("Description",(string)ItemObject.Key)); %>
                  <br />
                  <div style=" font-size:x-small;">
                  <%Response.Write(NewObject.ReadText("PDT_FuncDesc", "").Replace("\n", "<br/>").Trim()); %>
                  </div>
                  </td>

                </tr>


             <%}
                    }
               }
           }%>


        </Table>



      
      </td>
      </tr></Table>

    </div>
    </form>
</body>
</html>
