/*
 * Loads, saves and clears the graph settings row in STAT_SETUP for the maintenance number held in
 * session. On the first request, Page_Load reads that number into mid, fills the Prg control from
 * language-specific text in mprg, and then LoadSettings copies the stored row into the text boxes,
 * background image and Prg selection. SaveSettings writes the boxes back. DeleteClicked blanks
 * every graph column and removes a background file under ~/Temp. Each method opens its own
 * connection and reuses one SqlCommand, clearing its parameters between statements.
 */
using System;
using System.Data;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls; 
using System.Data.SqlClient;

public partial class Panels_Computer_Assistants_Statistics_ConfigGraphics : System.Web.UI.Page
{
    /// <summary>
    /// The page object is rebuilt on every request, so this field starts at 0 on each postback. It
    /// is assigned only where Session is read, in Page_Load on the first request and in
    /// DeleteClicked.
    /// </summary>
    int mid;

    #region Page Events

    /// <summary>
    /// Loading runs only on the first request, so postbacks keep what the user typed instead of
    /// reloading stored values over it.
    /// </summary>
    protected void Page_Load(object sender, System.EventArgs e)
    {
        if (!Page.IsPostBack)
        {
            // Convert.ToInt32 returns 0 for a null session entry, so a missing id makes every
            // query below target maintenance number 0.
            this.mid = Convert.ToInt32(Session["MAINTENANCE_ID"]);

            // FillPrgList must run before LoadSettings, because LoadSettings selects a stored
            // value in Prg, which only works once Prg has its data and values.
            FillPrgList();
            LoadSettings();
        }
    }

  

    #endregion

    #region Page Methods

    /// <summary>
    /// Fetches one text for the current language from mprg and turns it into a DataSet through
    /// Global.GetDataSetFromString with the "WTABLE_TYPE" argument. The first table of that DataSet
    /// is bound to Prg. When the query finds no row, Prg is left unbound and unselected.
    /// </summary>
    private void FillPrgList()
    {
        using (SqlConnection SqlConn = new SqlConnection(Global.GetConnectionString()))
        {

            using (SqlCommand SqlComm = new SqlCommand())
            {
                string sqlRoomTypesString;

                SqlConn.Open();

                SqlComm.CommandText = "select txt from mprg where mprg=1020 and prm_lang = @LANG_CODE";
                SqlComm.Connection = SqlConn;
                SqlComm.Parameters.AddWithValue("@LANG_CODE", Session["Language"]);
                object w = SqlComm.ExecuteScalar();
                // ExecuteScalar returns null when no row matches. A DBNull value passes this check
                // and becomes an empty string.
                if (w != null)
                {
                    sqlRoomTypesString = w.ToString();
                    SqlComm.Parameters.Clear();

                    DataSet RoomTypesDataSet = Global.GetDataSetFromString("WTABLE_TYPE", sqlRoomTypesString);
                    
                    Prg.DataSource = RoomTypesDataSet.Tables[0];
                    Prg.DataBind();
                    
                    Prg.Clear();

                    // The default selection "10" set below is one of these entries. LoadSettings
                    // replaces it with the stored value when a settings row exists.
                    Prg.Values = "10,12,6,7,5,8";

                    Prg.SelectedValue = "10";
                   

                    // The table has already been handed to Prg and bound, so the DataSet is
                    // disposed here rather than kept.
                    RoomTypesDataSet.Dispose();
                }
            }
        }
    }

    #region Save Functions

    /// <summary>
    /// Interval and description are written only when their boxes are non-empty, so clearing either
    /// box keeps the old database value. All other columns are always written. An UPDATE changes
    /// nothing when no STAT_SETUP row exists for mid; it never inserts one.
    /// </summary>
    private void SaveSettings()
    {
        using (SqlConnection SqlConn = new SqlConnection(Global.GetConnectionString()))
        {
            using (SqlCommand SqlComm = new SqlCommand())
            {
                SqlConn.Open();

                if (TextBoxInterval.Text != string.Empty)
                {
                    SqlComm.CommandText = "UPDATE STAT_SETUP" +
                                          " SET STAT_SETUP_GRAPH_INTERVALS = @STAT_SETUP_GRAPH_INTERVALS" +
                                          " WHERE STAT_SETUP_MAINTENANCE_NUM = @STAT_SETUP_MAINTENANCE_NUM";
                    SqlComm.Connection = SqlConn;
                    SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_INTERVALS", TextBoxInterval.Text);
                    SqlComm.Parameters.AddWithValue("@STAT_SETUP_MAINTENANCE_NUM", this.mid);
                    SqlComm.ExecuteNonQuery();
                    SqlComm.Parameters.Clear();
                }

                if (TextBoxDescription.Text != string.Empty)
                {
                    SqlComm.CommandText = "UPDATE STAT_SETUP" +
                                          " SET STAT_SETUP_GRAPH_DESCRIPTION = @STAT_SETUP_GRAPH_DESCRIPTION" +
                                          " WHERE STAT_SETUP_MAINTENANCE_NUM = @STAT_SETUP_MAINTENANCE_NUM";
                    SqlComm.Connection = SqlConn;
                    SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_DESCRIPTION", TextBoxDescription.Text);
                    SqlComm.Parameters.AddWithValue("@STAT_SETUP_MAINTENANCE_NUM", this.mid);
                    SqlComm.ExecuteNonQuery();
                    SqlComm.Parameters.Clear();
                }

                SqlComm.CommandText = "UPDATE STAT_SETUP" +
                                      " SET STAT_SETUP_GRAPH_BG_HEIGHT = @STAT_SETUP_GRAPH_BG_HEIGHT," +
                                          " STAT_SETUP_GRAPH_BG_WIDTH = @STAT_SETUP_GRAPH_BG_WIDTH," +
                                          " STAT_SETUP_GRAPH_BG_FILENAME = @STAT_SETUP_GRAPH_BG_FILENAME," +
                                          " STAT_SETUP_GRAPH_FTP_PATH = @STAT_SETUP_GRAPH_FTP_PATH," +
                                          " STAT_SETUP_GRAPH_FTP_USERNAME = @STAT_SETUP_GRAPH_FTP_USERNAME," +
                                          " STAT_SETUP_GRAPH_FTP_PASSWORD = @STAT_SETUP_GRAPH_FTP_PASSWORD," +
                                          " STAT_SETUP_GRAPH_PRG = @STAT_SETUP_GRAPH_PRG" +
                                      " WHERE STAT_SETUP_MAINTENANCE_NUM = @STAT_SETUP_MAINTENANCE_NUM";
                SqlComm.Connection = SqlConn;
                // An empty box is stored as an empty string rather than NULL. LoadSettings reads
                // it back as empty text.
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_HEIGHT", TextBoxHeight.Text == string.Empty ? (object)string.Empty : TextBoxHeight.Text);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_WIDTH", TextBoxWidth.Text == string.Empty ? (object)string.Empty : TextBoxWidth.Text);
                // Extensions are stripped so the stored name is bare, and LoadSettings later
                // appends the session format's extension. For example, "bg.png" becomes "bg".
                // Replace is case-sensitive and matches anywhere, so "bg.PNG" stays unchanged and
                // "a.gif.jpg" becomes "a".
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_FILENAME", TextBoxFilename.Text == string.Empty ? (object)string.Empty : TextBoxFilename.Text.Replace(".gif", string.Empty).Replace(".jpg", string.Empty).Replace(".png", string.Empty));
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_PATH", TextBoxFTPPath.Text == string.Empty ? (object)string.Empty : TextBoxFTPPath.Text);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_USERNAME", TextBoxFTPUsername.Text == string.Empty ? (object)string.Empty : TextBoxFTPUsername.Text);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_PASSWORD", TextBoxFTPPassword.Text == string.Empty ? (object)string.Empty : TextBoxFTPPassword.Text);
                // Saves whatever Prg currently reports as selected, including the "10" default if
                // the user never changed it.
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_PRG", Prg.SelectedValue);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_MAINTENANCE_NUM", this.mid);
                SqlComm.ExecuteNonQuery();
                SqlComm.Parameters.Clear();
            }
        }
    }

    #endregion

    #region Read Functions

    /// <summary>
    /// Copies the settings row for mid into the controls. If several rows match, each overwrites
    /// the previous one, so the last row wins. With no rows, the controls keep their current values
    /// and Prg keeps the default set by FillPrgList.
    /// </summary>
    private void LoadSettings()
    {
        using (SqlConnection SqlConn = new SqlConnection(Global.GetConnectionString()))
        {
            using (SqlCommand SqlComm = new SqlCommand())
            {
                SqlConn.Open();

                SqlComm.CommandText = "SELECT STAT_SETUP_GRAPH_INTERVALS," +
                                             " STAT_SETUP_GRAPH_DESCRIPTION," +
                                             " STAT_SETUP_GRAPH_BG_HEIGHT," +
                                             " STAT_SETUP_GRAPH_BG_WIDTH," +
                                             " STAT_SETUP_GRAPH_BG_FILENAME," +
                                             " STAT_SETUP_GRAPH_FTP_PATH," +
                                             " STAT_SETUP_GRAPH_FTP_USERNAME," +
                                             " STAT_SETUP_GRAPH_FTP_PASSWORD," +
                                             " STAT_SETUP_GRAPH_PRG" +
                                      " FROM STAT_SETUP" +
                                      " WHERE STAT_SETUP_MAINTENANCE_NUM = @STAT_SETUP_MAINTENANCE_NUM";
                SqlComm.Connection = SqlConn;
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_MAINTENANCE_NUM", this.mid);
                using (SqlDataReader SqlReader = SqlComm.ExecuteReader())
                {
                    if (SqlReader.HasRows)
                    {
                        while (SqlReader.Read())
                        {
                            TextBoxInterval.Text = SqlReader["STAT_SETUP_GRAPH_INTERVALS"].ToString();
                            TextBoxDescription.Text = SqlReader["STAT_SETUP_GRAPH_DESCRIPTION"].ToString();
                            TextBoxHeight.Text = SqlReader["STAT_SETUP_GRAPH_BG_HEIGHT"].ToString();
                            TextBoxWidth.Text = SqlReader["STAT_SETUP_GRAPH_BG_WIDTH"].ToString();
                            TextBoxFilename.Text = SqlReader["STAT_SETUP_GRAPH_BG_FILENAME"].ToString();
                            TextBoxFTPPath.Text = SqlReader["STAT_SETUP_GRAPH_FTP_PATH"].ToString();
                            TextBoxFTPUsername.Text = SqlReader["STAT_SETUP_GRAPH_FTP_USERNAME"].ToString();
                            TextBoxFTPPassword.Text = SqlReader["STAT_SETUP_GRAPH_FTP_PASSWORD"].ToString();

                            // The preview URL is built only when no file has been chosen in
                            // FileUpload. Unboxing Session["GraphicFormat"] to the enum throws if
                            // that entry is missing. For example, filename "bg" and a format
                            // string ".png" give "~/Temp/bg.png".
                            if (string.IsNullOrEmpty(FileUpload.FileName))
                            {
                                ImageCurrentBackground.ImageUrl = string.Format("~/Temp/{0}", this.TextBoxFilename.Text + Common.ConvertGraphicFormatEnumToString((Common.GraphicFormat)Session["GraphicFormat"]));
                            }

                            // Selecting the stored value relies on Prg having been filled by
                            // FillPrgList first.
                            Prg.SelectedValue = SqlReader["STAT_SETUP_GRAPH_PRG"].ToString();

                        }
                    }
                }
            }
        }
    }

    #endregion

    #endregion

    /// <summary>
    /// mid is re-read from session because this handler runs on a postback, where Page_Load does
    /// not set the field.
    /// </summary>
    protected void DeleteClicked(object sender, EventArgs e)
    {
        this.mid = Convert.ToInt32(Session["MAINTENANCE_ID"]);

        using (SqlConnection SqlConn = new SqlConnection(Global.GetConnectionString()))
        {
            using (SqlCommand SqlComm = new SqlCommand())
            {
                SqlConn.Open();

                // Blanks all nine graph columns with empty strings instead of deleting the row, so
                // later updates still find a row to change.
                SqlComm.CommandText = "UPDATE STAT_SETUP" +
                                      " SET STAT_SETUP_GRAPH_INTERVALS = @STAT_SETUP_GRAPH_INTERVALS," +
                                          " STAT_SETUP_GRAPH_DESCRIPTION = @STAT_SETUP_GRAPH_DESCRIPTION," +
                                          " STAT_SETUP_GRAPH_BG_HEIGHT = @STAT_SETUP_GRAPH_BG_HEIGHT," +
                                          " STAT_SETUP_GRAPH_BG_WIDTH = @STAT_SETUP_GRAPH_BG_WIDTH," +
                                          " STAT_SETUP_GRAPH_BG_FILENAME = @STAT_SETUP_GRAPH_BG_FILENAME," +
                                          " STAT_SETUP_GRAPH_FTP_PATH = @STAT_SETUP_GRAPH_FTP_PATH," +
                                          " STAT_SETUP_GRAPH_FTP_USERNAME = @STAT_SETUP_GRAPH_FTP_USERNAME," +
                                          " STAT_SETUP_GRAPH_FTP_PASSWORD = @STAT_SETUP_GRAPH_FTP_PASSWORD," +
                                          " STAT_SETUP_GRAPH_PRG = @STAT_SETUP_GRAPH_PRG" +
                                      " WHERE STAT_SETUP_MAINTENANCE_NUM = @STAT_SETUP_MAINTENANCE_NUM";
                SqlComm.Connection = SqlConn;
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_INTERVALS", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_DESCRIPTION", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_HEIGHT", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_WIDTH", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_BG_FILENAME", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_PATH", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_USERNAME", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_FTP_PASSWORD", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_GRAPH_PRG", string.Empty);
                SqlComm.Parameters.AddWithValue("@STAT_SETUP_MAINTENANCE_NUM", this.mid);
                SqlComm.ExecuteNonQuery();
                SqlComm.Parameters.Clear();

                // Reads the system default background name, which is what gets deleted below, not
                // the filename that was stored in the row just cleared.
                SqlComm.CommandText = "SELECT DEFAULT_STATISTICS_GRAPH_BACKGROUND FROM system_settings where record_num=345313";
                SqlComm.Connection = SqlConn;
                // A missing row returns null and skips the deletion. A DBNull value would make
                // this string cast throw.
                string retVal = (string)SqlComm.ExecuteScalar();
                SqlComm.Parameters.Clear();

                // File.Delete does not throw when the file is absent, so repeated deletes are
                // harmless. As in LoadSettings, the extension comes from the session's graphic
                // format.
                if(retVal != null) System.IO.File.Delete(Server.MapPath(string.Format("~/Temp/{0}", retVal + Common.ConvertGraphicFormatEnumToString((Common.GraphicFormat)Session["GraphicFormat"]))));

            }
        }
    }
}
