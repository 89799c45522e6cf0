Imports System.Globalization
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page class ASP.NET makes from ~/Panels/Computer/Assistants/HouseBaseBrowser/BHBrowser_NewNode_Insert.aspx
    ''' (207_ASP/src/BHBrowser_NewNode_Insert.aspx), written from that markup: Mono has no Visual
    ''' Basic compiler to make it when the page is served.
    ''' </summary>
    Public Class panels_computer_assistants_housebasebrowser_bhbrowser_newnode_insert_aspx
        Inherits Global.Panels_Computer_Assistants_HouseBaseBrowser_BHBrowser_NewNode_Insert

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            AppRelativeVirtualPath = "~/Panels/Computer/Assistants/HouseBaseBrowser/BHBrowser_NewNode_Insert.aspx"
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ' The labels of the markup, in order; ": " stands for the literal text after each caption.
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As panels_computer_assistants_housebasebrowser_bhbrowser_newnode_insert_aspx)
            InitializeCulture()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            For Each key As String In New String() {"HOUSEBASE_TARGET_PATH", ": ", "PRESET", ": ", "NODE_NAME", ": ", "DESCRIPTION", ": ", "BUILDING_SECTION", ": ", "NEXT", ": "}
                Dim label As New Label()
                label.ApplyStyleSheetSkin(Me)
                If key = ": " Then
                    label.Text = key
                Else
                    label.Text = Convert.ToString(GetGlobalResourceObject("Resource", key), CultureInfo.CurrentCulture)
                End If
                parser.AddParsedSubObject(label)
            Next
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

        ''' <summary>
        ''' One row of the form: the caption (two labels) and the cell that follows it.
        ''' </summary>
        Private Sub WriteCaption(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control, ByVal cssClass As String, ByVal index As Integer)
            __w.Write(vbLf & vbTab & "<TR>" & vbLf & vbTab & vbTab & "<TD" & vbTab & "class=" & cssClass & " valign=Top>" & vbLf & vbTab & vbTab & "  <B>" & vbLf & vbTab & vbTab & "      ")
            parameterContainer.Controls(index).RenderControl(__w)
            __w.Write(" " & vbLf & vbTab & vbTab & "      ")
            parameterContainer.Controls(index + 1).RenderControl(__w)
            __w.Write(" " & vbLf & vbTab & vbTab & "  </B>" & vbLf & vbTab & vbTab & "  </TD>" & vbLf & vbTab & vbTab & "<TD class=" & cssClass & " >" & vbLf & "          ")
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbLf & vbLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbLf & vbLf & vbLf)

            Dim MyHousePath As String = Visi2Helper.HouseBasePath
            Dim MyHouseNode As InterfacesAndClasses.HouseBaseAccess
            Dim PresetNode As InterfacesAndClasses.HouseBaseAccess
            Dim Preset As Object
            Dim strvalue As Object
            Dim myreplace As String

            If Request.Form("Submit") <> "" Then
                If Request.Form("NodeName") <> "" Then
                    strvalue = Request.Form("InsertPath") & "\" & Request.Form("NodeName")
                    Dim BaseFullPath As String = System.IO.Path.GetFullPath(MyHousePath).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
                    Dim TargetFullPath As String = System.IO.Path.GetFullPath(CStr(strvalue).Replace("\"c, System.IO.Path.DirectorySeparatorChar))
                    If TargetFullPath.StartsWith(BaseFullPath, StringComparison.OrdinalIgnoreCase) AndAlso (Not System.IO.Directory.Exists(strvalue)) Then
                        MyHouseNode = Visi2Helper.InstantiateFromTemplate(Request.Form("TemplatePath"), strvalue, Nothing)
                        For Each myreplace In Request.Form
                            If Mid(myreplace, 1, 1) = "#" And Trim(Request.Form(myreplace)) <> "" Then
                                MyHouseNode.WriteText(Mid(myreplace, 2), Request.Form(myreplace))
                            End If
                        Next
                    End If
                    Response.Redirect("HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(CStr(strvalue)))
                Else
                    Response.Redirect("HBBrowser_MainFrame.aspx?ActPath=" & Server.UrlEncode(Request.Form("InsertPath")))
                End If
            End If

            __w.Write(vbLf & vbLf & vbLf)
            __w.Write(Resources.Resource.HOUSEBASE_NEW_NODE)
            __w.Write(vbLf & "</div>" & vbLf & vbLf & "<form id=""Daten"" method=post action=""BHBrowser_NewNode_Insert.aspx"">" & vbLf & vbLf & "<input  size=60 name=""InsertPath""  type=""hidden"" value=""")
            __w.Write(Request.QueryString("Path"))
            __w.Write(""" >" & vbLf & "<input  size=60 name=""TemplatePath"" type=""hidden""  value=""")
            __w.Write(Request.QueryString("Insert"))
            __w.Write(""" >" & vbLf & vbLf & vbLf & "<TABLE BORDER=0 CELLSPACING=2 CELLPADDING=10 width=550>" & vbLf)

            WriteCaption(__w, parameterContainer, "bgcolorddddff", 0)
            __w.Write("<input  size=60 name=""SPath"" style=""background-Color:#eeeeee;"" readonly value=""")
            __w.Write(Mid(Request.QueryString("Path"), MyHousePath.Length + 2))
            __w.Write(""" >" & vbLf & "          </TD>  " & vbLf & "        </TR>" & vbLf)

            WriteCaption(__w, parameterContainer, "bgcolorddddff", 2)
            __w.Write("<input  size=60 name=""STemplates"" style=""background-Color:#eeeeee;"" readonly value=""")
            __w.Write(System.IO.Path.GetFileName(Request.QueryString("Insert")))
            __w.Write(""" >" & vbLf & "          </TD>  " & vbLf & "        </TR>" & vbLf)

            WriteCaption(__w, parameterContainer, "bgcolorCCFFCC", 4)
            __w.Write("<input  size=60 name=""NodeName"" value="""" >" & vbLf & "          </TD>  " & vbLf & "        </TR>" & vbLf)

            WriteCaption(__w, parameterContainer, "bgcolorCCFFCC", 6)
            __w.Write("<input  size=60 name=""#Description""  value="""" >" & vbLf & "          </TD>  " & vbLf & "        </TR>" & vbLf)

            WriteCaption(__w, parameterContainer, "bgcolorccffee", 8)
            __w.Write("<select name=""#PosP"" style=""width:100px;"" >" & vbLf & "            ")
            Response.Write("<Option value="""" index=0></option>")
            For Each Preset In System.IO.Directory.GetDirectories(MyHousePath & "\Maps")
                If Mid(System.IO.Path.GetFileName(Preset), 1, 1) <> "_" Then
                    PresetNode = New InterfacesAndClasses.HouseBaseAccess(Preset)
                    Response.Write("<Option value=""" & System.IO.Path.GetFileName(Preset) & """ index=" & PresetNode.ReadText("Index", "0"))
                    Response.Write(">" & System.IO.Path.GetFileName(Preset) & ": " & PresetNode.ReadText("Description", System.IO.Path.GetFileName(Preset)))
                    Response.Write("</Option>")
                End If
            Next
            __w.Write(vbLf & "            " & vbLf & "            </select>" & vbLf & "          </TD>  " & vbLf & "        </TR>" & vbLf & vbLf & vbLf & vbLf & "   " & vbLf & "     <TR>" & vbLf & "      <TD width=""99%"" colspan=""2""  class=bgcolorC0C0C0>" & vbLf & "  " & vbTab & vbTab & " <B>" & vbLf & vbTab & vbTab & "         ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(" " & vbLf & "             ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write("  " & vbLf & vbTab & vbTab & "  </B>" & vbLf & vbTab & vbTab & "  <input type=""submit"" name=""Submit"" value=""&gt;"" >" & vbLf & "      </TD>" & vbLf & "      </TR>" & vbLf & "      " & vbLf & "    </TABLE>" & vbLf & vbTab & "</FORM>" & vbLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Request.ValidateInput()
        End Sub
    End Class
End Namespace
