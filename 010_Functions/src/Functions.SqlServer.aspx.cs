using System;
using System.Configuration;
using System.Data.SqlClient;
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

public partial class Panels_Computer_Assistants_Functions_Functions : PageBase
{

    /// <summary>
    /// Lifecycle Load
    /// </summary>
    protected void Page_Load()
    {
        // Aufrufen einer Methode zum Laden und Anzeigen von Daten, beim ersten Laden und bei jedem Postback
        if (Request.QueryString["id_house"] != null)
        {
            LoadAndDisplayData(Convert.ToInt32(Request.QueryString["id_house"]), Convert.ToInt32(Session["id_user"]));
        }

        if (!IsPostBack)
        {
            if (Request.QueryString["id_house"] != null)
            {
                int id_language = Convert.ToInt32(Session["id_language"]);

                if (id_language != 1)
                {
                    ButtonNew.Text = UserAccessIAOPanels.LoadTranslation(id_language, "PN_LIST_BTN_ADDPORT");
                }
            }
            SetStyleSheet();
        }
    }


    /// <summary>
    /// Event-Handler für den Klick auf den Button "Neu".
    /// Zeigt einen Modal-Dialog zum Erstellen einer neuen Funktion, wenn die entsprechende Zugriffsberechtigung vorhanden ist.
    /// </summary>
    protected void ButtonNewClicked(object o, EventArgs e)
    {
        int id_user = Convert.ToInt32(Session["id_user"]);
        int id_language = Convert.ToInt32(Session["id_language"]);
        int port_id = Convert.ToInt32(Session["port_id"]);
        int id_house = Convert.ToInt32(Session["id_house"]);

        bool AccessRight = UserAccessIAOPanels.CheckUserAccess(id_user, "PNRoutingList.aspx", id_house);

        if (AccessRight == true)
        {
            if (id_language == 1)
            {
                Session["Title"] = "Edit Assistant-Function";
                Session["endPoint"] = "#";
                Session["type_page"] = "modal";
                Session["button"] = "button_position_0";
            }
            else
            {
                Session["Title"] = UserAccessIAOPanels.LoadTranslation(id_language, "PN_LIST_BTN_EDITPORT");
                Session["endPoint"] = "#";
                Session["type_page"] = "modal";
                Session["button"] = "button_position_0";
            }


            ShowModalDialog("Panels/Computer/Assistants/Functions/EditFunction.aspx");
        }
        else
        {
            UserAccessManager.LogAccessDeniedAttempt(Context);
        }

    }

   
    /// <summary>
    /// Lädt Daten aus einer Datenbankabfrage und erstellt dynamische HTML-Zeilen für die Anzeige in einer Tabelle.
    /// </summary>
    /// <param name="id_house">Die ID des Hauses.</param>
    /// <param name="id_user">Die ID des Benutzers.</param>
    private void LoadAndDisplayData(int id_house, int id_user)
    {
        string cs = ConfigurationManager.ConnectionStrings["ConnectionFoxDBServer"].ConnectionString;

        // Toggling Functions
        string lang_suffix = UserAccessIAOPanels.CheckLanguageForUI(id_user);
        int langID = UserAccessIAOPanels.GetLanguageID(id_user);

        string server = ConfigurationManager.AppSettings["ConfigServer"];

        bool is_touchpanel = false;

        if (server != "fboe" && server != "gso")
        {
            is_touchpanel = true;
        }

        string sql = @"
                SELECT 
                    ef.id_toggling_function, 
                    ef.function, 
                    tft.translation AS translation_text,
                    tft.id_translation
                FROM 
                    ef_house_toggling_functions ef 
                LEFT JOIN 
                    ef_translation_functions tft 
                    ON ef.id_translation = tft.id_translation AND tft.language_id = @langID
                WHERE 
                    ef.id_house = @id_house 
                    AND ef.is_touchpanel = @is_touchpanel 
                GROUP BY 
                    ef.id_toggling_function, ef.function, tft.translation, tft.id_translation
                ORDER BY 
                    ef.function ASC;
            ";

        using (SqlConnection connection = new SqlConnection(cs))
        using (SqlCommand command = new SqlCommand(sql, connection))
        {
            command.Parameters.AddWithValue("@langID", langID);
            command.Parameters.AddWithValue("@id_house", id_house);
            command.Parameters.AddWithValue("@is_touchpanel", is_touchpanel);

            connection.Open();
            SqlDataReader reader = command.ExecuteReader();

            if (!reader.HasRows)
            {
                PlaceHolderTable.Controls.Clear();

                // Erstellen der HTML-Zeilen und Hinzufügen zur Tabelle
                HtmlTableRow row = new HtmlTableRow();
                AddControlToCell(row.Cells, Label("--No Function--", ""));
                AddControlToCell(row.Cells, Label("--No Function--", ""));
                AddControlToCell(row.Cells, Label("--No Function--", ""));
                PlaceHolderTable.Controls.Add(row);
            }
            else
            {
                // Clear placeholder
                PlaceHolderTable.Controls.Clear();

                while (reader.Read())
                {
                    // Erstellen der HTML-Zeilen und Hinzufügen zur Tabelle
                    HtmlTableRow row = new HtmlTableRow();

                    // Toggling Function
                    AddControlToCell(row.Cells, Label(reader["id_toggling_function"].ToString(), "left-alignment"));


                    if (reader["id_translation"] != DBNull.Value && reader["id_translation"].ToString() != "0")
                    {

                        AddControlToCell(row.Cells, Label(reader["translation_text"].ToString(), ""));

                    } 
                    else
                    {
                        // Function name
                        AddControlToCell(row.Cells, Label(reader["function"].ToString(), "left-alignment"));

                    }

                    // Edit Button
                    AddControlToCell(row.Cells, CreateButton(reader["id_toggling_function"].ToString(), id_house));

                    // Hinzufügen der Zeile zum PlaceHolderTable
                    PlaceHolderTable.Controls.Add(row);
                }
            }

            // Schliessen der Verbindung zur Datenbank
            reader.Close();
            connection.Close();
        }


    }


    /// <summary>
    /// Erstellt einen Button mit benutzerdefinierten Attributen.
    /// </summary>
    /// <param name="toggling_function">Die ID der Funktion.</param>
    /// <param name="id_house">Die ID des Hauses.</param>
    /// <returns>Ein konfigurierter Button zum Bearbeiten der Funktion.</returns>
    private UserControls_Button CreateButton(string toggling_function, int id_house)
    {
        UserControls_Button button = (UserControls_Button)LoadControl("~/UserControls/Button.ascx");
        button.Width = 120;
        button.Height = 30;
        button.Text = GetGlobalResourceObject("Resource", "BUTTON_SELECT").ToString();
        
        // Sonstige Attribute setzen
        button.Attributes["toggling_function"] = toggling_function; 
        button.Attributes["id_house"] = id_house.ToString();
        button.ToolTip = toggling_function;

        // Event-Handler registrieren
        button.Click += new EventHandler(LoadAssistantFunctions);

        return button;
    }

    /// <summary>
    /// Event-Handler für den Klick auf den Bearbeiten-Button einer Funktion.
    /// Zeigt einen Modal-Dialog zur Bearbeitung der Funktion an.
    /// </summary>
    protected void LoadAssistantFunctions(object sender, EventArgs e)
    {
        // Abrufen der übergebenen Sprache aus der Datenbank

        int id_user = Convert.ToInt32(Session["id_user"]);
        int languageID = UserAccessIAOPanels.GetLanguageID(id_user);

        if (sender is UserControls_Button button)
        {
            // Check user access rights for editing functions
            bool AccessRight = UserAccessIAOPanels.CheckUserAccess(id_user, "Assistants/Functions/Functions.aspx", Convert.ToInt32(button.Attributes["id_house"]));

            // Check whether the user has the access right to edit a function
            if (AccessRight == false)
            {
                UserAccessManager.LogAccessDeniedAttempt(Context);
                return;
            }

            string port_name = "";

            if (languageID == 1)
            {
                Session["Title"] = "Edit Assistant-Function";
                Session["endPoint"] = $"#";
                Session["type_page"] = "modal";
                Session["button"] = button.ID;
                Session["id_house"] = button.Attributes["id_house"];
            }
            else
            {
                Session["Title"] = UserAccessIAOPanels.LoadTranslation(languageID, "PN_LIST_BTN_EDITPORT");
                Session["endPoint"] = $"#";
                Session["type_page"] = "modal";
                Session["button"] = button.ID;
                Session["id_house"] = button.Attributes["id_house"];

                string portTranslation = UserAccessIAOPanels.LoadTranslation(languageID, "PN_LIST_PORT");

                if (!string.IsNullOrEmpty(portTranslation))
                {
                    string retrievedRouteNr = GetRouteNrFromEFRoutingTable(Convert.ToInt32(Session["port_id"]));

                    // Port translation, port number
                    port_name = $"{portTranslation} {retrievedRouteNr}";
                }
                else
                {
                    // Port name = Port nr
                    port_name = Convert.ToString(Session["port_id"]);
                }
            }

            // Zeige den modalen Dialog mit der URL zur Bearbeitung der Funktion an
            ShowModalDialog($"Panels/Computer/Assistants/Functions/EditFunction.aspx?id_assistant_function={button.Attributes["toggling_function"]}");
        }
    }
}
