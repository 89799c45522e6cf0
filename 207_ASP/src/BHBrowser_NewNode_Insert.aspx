<%@ Page Language="VB" AutoEventWireup="false" CodeFile="BHBrowser_NewNode_Insert.aspx.vb" Inherits="Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode_Insert" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">


<%		
	Dim MyHousePath As String = Visi2Helper.HouseBasePath
	Dim MyHouseNode As InterfacesAndClasses.HouseBaseAccess
	Dim PresetNode As InterfacesAndClasses.HouseBaseAccess
	Dim Preset As Object
	Dim strvalue as Object
	dim myreplace as string

  If Request.Form("Submit")<>"" Then
    If Request.Form("NodeName")<> "" Then
      strvalue=Request.Form("InsertPath") & "\" & Request.Form("NodeName")
      Dim BaseFullPath As String = System.IO.Path.GetFullPath(MyHousePath).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
      Dim TargetFullPath As String = System.IO.Path.GetFullPath(CStr(strvalue).Replace("\"c, System.IO.Path.DirectorySeparatorChar))
      If TargetFullPath.StartsWith(BaseFullPath, StringComparison.OrdinalIgnoreCase) AndAlso (Not System.IO.Directory.Exists(strvalue))
        MyHouseNode = Visi2Helper.InstantiateFromTemplate( Request.Form("TemplatePath"), strvalue, Nothing  )
        For Each myReplace in Request.Form
          If Mid(MyReplace,1,1)="#" And Trim(Request.Form(MyReplace))<>"" Then 
            MyHouseNode.WriteText( Mid(MyReplace,2), Request.Form(MyReplace))
          End If
        Next
      End If
      Response.Redirect("HBBrowser_MainFrame.aspx?ActPath="&Server.UrlEncode(strvalue))
    Else 
      Response.Redirect("HBBrowser_MainFrame.aspx?ActPath="&Server.UrlEncode(Request.Form("InsertPath")))
    End If
  End If  
%>


<%= Resources.Resource.HOUSEBASE_NEW_NODE %>
</div>

<form id="Daten" method=post action="BHBrowser_NewNode_Insert.aspx">

<input  size=60 name="InsertPath"  type="hidden" value="<%=Request.QueryString("Path")%>" >
<input  size=60 name="TemplatePath" type="hidden"  value="<%=Request.QueryString("Insert")%>" >


<TABLE BORDER=0 CELLSPACING=2 CELLPADDING=10 width=550>
	
	
	<TR>
		<TD	class=bgcolorddddff valign=Top>
		  <B>
		      <asp:Label runat="server" Text="<%$ Resources:Resource, HOUSEBASE_TARGET_PATH %>" /> 
		      <asp:Label runat="server" Text=": " /> 
		  </B>
		  </TD>
		<TD class=bgcolorddddff >
          <input  size=60 name="SPath" style="background-Color:#eeeeee;" readonly value="<%=Mid(Request.QueryString("Path"),MyHousePath.Length+2)%>" >
          </TD>  
        </TR>
        
	<TR>
		<TD	class=bgcolorddddff valign=Top>
		  <B>
		       <asp:Label runat="server" Text="<%$ Resources:Resource, PRESET %>" /> 
             <asp:Label runat="server" Text=": " />   
		  </B>
		  </TD>
		<TD class=bgcolorddddff >
          <input  size=60 name="STemplates" style="background-Color:#eeeeee;" readonly value="<%=System.IO.Path.GetFileName(Request.QueryString("Insert"))%>" >
          </TD>  
        </TR>
     
  
  	<TR>
		<TD	class=bgcolorCCFFCC valign=Top>
		  <B>
		       <asp:Label runat="server" Text="<%$ Resources:Resource, NODE_NAME %>" /> 
             <asp:Label runat="server" Text=": " />   
		  </B>
		  </TD>
		<TD class=bgcolorCCFFCC >
          <input  size=60 name="NodeName" value="" >
          </TD>  
        </TR>

 	<TR>
		<TD	class=bgcolorCCFFCC valign=Top>
		  <B>
		      <asp:Label runat="server" Text="<%$ Resources:Resource, DESCRIPTION %>" /> 
             <asp:Label runat="server" Text=": " />    
		  </B>
		  </TD>
		<TD class=bgcolorCCFFCC >
          <input  size=60 name="#Description"  value="" >
          </TD>  
        </TR>

 	<TR>
		<TD	class=bgcolorccffee valign=Top>
		  <B>
		      <asp:Label runat="server" Text="<%$ Resources:Resource, BUILDING_SECTION %>" /> 
             <asp:Label runat="server" Text=": " /> 
              
		  </B>
		  </TD>
		<TD class=bgcolorccffee >
          <select name="#PosP" style="width:100px;" >
            <% Response.Write("<Option value="""" index=0></option>")
            For Each Preset In System.IO.Directory.GetDirectories(MyHousePath & "\Maps")
		          If Mid(System.IO.Path.GetFileName(Preset),1,1) <> "_" Then
		              PresetNode = New InterfacesAndClasses.HouseBaseAccess(Preset)
		              Response.Write("<Option value=""" & System.IO.Path.GetFileName(Preset) & """ index=" & PresetNode.ReadText("Index","0") )
		              Response.Write(">" & System.IO.Path.GetFileName(preset) & ": " & PresetNode.ReadText("Description",System.IO.Path.GetFileName(preset)))
                  Response.Write("</Option>")
		          End If
            Next
            %>
            
            </select>
          </TD>  
        </TR>



   
     <TR>
      <TD width="99%" colspan="2"  class=bgcolorC0C0C0>
  		 <B>
		         <asp:Label runat="server" Text="<%$ Resources:Resource, NEXT %>" /> 
             <asp:Label runat="server" Text=": " />  
		  </B>
		  <input type="submit" name="Submit" value="&gt;" >
      </TD>
      </TR>
      
    </TABLE>
	</FORM>
