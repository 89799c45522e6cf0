/*
 * Runs a two-step web wizard that uploads a CSV file, imports it on a background server thread,
 * previews its first lines as a coloured table, and lets the user name each column and save the
 * settings as an import configuration. Page_Load binds the entity-type list on the first request.
 * On every request it also re-creates the per-column list boxes and text boxes. The hidden fields
 * CurrentStep and TableFileColumnCount carry the wizard state between postbacks. ButtonNextClicked
 * saves the upload under a free name, records that name in CSVFileName, calls ExecuteImport, then
 * builds the preview and the column controls. ButtonOKClicked imports the file again or reuses the
 * saved one, runs result-node creation and redirects, and both it and ExecuteImport block the
 * request while they poll their ServerAction.
 */
using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.IO;
using System.Text;

using HouseBaseData;
using InterfacesAndClasses.InterfaceImpl;
using Resources;
using System.Collections.Generic;
using InterfacesAndClasses;
using System.Threading;
using HouseView.InterfaceImpl;
using HouseView.Interfaces;

public partial class Panels_Computer_Assistants_ImportExport_CSVImport : GeoPage
{
	/// <summary>
	/// Shared singleton used here to start and poll background ServerAction threads and to read the
	/// client, domain and analysis defaults.
	/// </summary>
	HouseBase housebase = HouseBase.Instance;

	/// <summary>
	/// Sets the title on every request, but binds the lists only on the first GET, because on
	/// postback view state restores them. SetVisibilityOfDynamicControls runs on postbacks too, so
	/// the dynamically added column controls exist again before the click handlers look them up
	/// with FindControl.
	/// </summary>
	protected void Page_Load(object sender, EventArgs e)
	{
		LabelTitle.Text = Resource.CSV_IMPORT;

		if (!Page.IsPostBack)
		{
			InitControls();
		}
		SetVisibilityOfDynamicControls();
	}

	/// <summary>
	/// Binds entity names from DAO as both value and text and selects the first one. It then fills
	/// the dependent attribute list and sets the button visibility through
	/// UpdateEntityTypeOrAttributeChanged.
	/// </summary>
	private void InitControls()
	{
		ListBoxEntityType.DataValueField = "EntityName";
		ListBoxEntityType.DataTextField = "EntityName";
		ListBoxEntityType.DataSource = DAO.GetInstance().GetEntityTypeList();
		ListBoxEntityType.DataBind();
		ListBoxEntityType.SelectedIndex = 0;

		UpdateEntityTypeOrAttributeChanged();
	}

	protected void ButtonSaveClicked(object sender, ImageClickEventArgs e)
	{
		// The name is trimmed and written back so that the duplicate lookup and the stored
		// ConfigName use the same text; an empty name stops with a message in ErrorLabel.
		TextBoxName.Text = TextBoxName.Text.Trim();
		if (string.IsNullOrEmpty(TextBoxName.Text))
		{
			ErrorLabel.Text = Resource.MSG_ERROR_NO_NAME_FOR_CONFIG_ADVANCED_CALCULATION_GIVEN;
			return;
		}

		// Config IDs start at 1. If ID 1 is taken, the new ID is one above the highest existing
		// ID, so with IDs 1, 2 and 7 the new config gets 8 even though 3 is free.
		int i = 1;
		if (File_Imports_Info.Instance.TryGetByModelName(TextBoxName.Text, out File_Imports_Info iinfo))
		{
			ErrorLabel.Text = Resource.MSG_ERROR_NAME_EXIST_CONFIG_ADVANCED_CALCULATION;
			return;
		}
		if (File_Imports_Info.Instance.TryGetByConfigID(i, out File_Imports_Info id))
			i = File_Imports_Info.Instance.GetImportConfigList().Max(s => s.ConfigID) + 1;

		// Every numeric field goes through int.Parse, so an empty or non-numeric text box throws
		// FormatException here, before anything is stored.
		File_Imports_Configuration configInfo = new File_Imports_Configuration
		{
			ChildNoStart = int.Parse(TextBoxImportChildNoStart.Text),
			ConfigID = i,
			ConfigName = TextBoxName.Text,
			DateNoStart = int.Parse(TextBoxImportDateStart.Text),
			DateNoStop = int.Parse(TextBoxImportDateStop.Text),
			DateNodeType = ListBoxDateNodeType.SelectedValue,
			DataNoStart = int.Parse(TextBoxImportDataStart.Text),
			Delimiter = TextBoxDelimiter.Text,
			EntityNoOfNode = int.Parse(TextBoxImportNodeNr.Text),
			EntityNodeType = (EntityType)HouseBase.Instance.EntityName2EntityType(ListBoxEntityType.SelectedValue),
			EntityNameGroupFile = TextBoxImportEntityName.Text,
			EntityNoStop = int.Parse(TextBoxImportEntityAttributeStop.Text),
			EntityNoStart = int.Parse(TextBoxImportEntityAttributeStart.Text),
			EntityParentClassTypeName = ListEntityParentClassTypes.SelectedValue,
			EntityValueNoStart = int.Parse(TextBoxImportEntityValueStart.Text),
			FirstLineNo = int.Parse(TextBoxFirstLineNo.Text),
			IgnoreEntityValue = TextBoxIgnoreAttributeValue.Text,
			User = Logic.GetInstance(this).GetUserName(),
			IgnoreLineIfColumn = int.Parse(TextBoxLinesNo.Text),
			IgnoreLineIfColumnValue = TextBoxLinesKeyWord.Text,
			ImportType = ListBoxImportType.SelectedValue,
			LinkName = ListBoxLinkType.SelectedValue,
			NodeName = int.Parse(TextBoxName.Text),
			NodeNameEntity = int.Parse(ListBoxNodeNameEntity.SelectedValue),
			RelationPathFilter = ListBoxRelationTypeFilter.SelectedValue,
			RelationPath1 = ListBoxRelationType1.SelectedValue,
			RelationPath2 = ListBoxRelationType2.SelectedValue
		};
		// The config is created first and Update is then called with its name and the current
		// user. Response.Redirect without a second argument ends the response, so nothing after it
		// runs.
		File_Imports_Info.Instance.CreateImportConfig(configInfo);
		File_Imports_Info.Instance.Update(configInfo.ConfigName, configInfo.User);
		Response.Redirect("~/Default.aspx");
	}

	/// <summary>
	/// Previews the chosen file while keeping step 1 visible. Without an upload it only shows an
	/// error; otherwise ReadFirstLines saves the file and shows its first lines and the filter
	/// columns.
	/// </summary>
	protected void ButtonPrevClicked(object sender, EventArgs e)
	{
		if (!FileUpload.HasFile)
		{
			ErrorLabel.Text = Resource.MSG_ERROR_PLEASE_SELECT_CSV_FILE;
			return;
		}

		ReadFirstLines();
		div_step1.Attributes.Add("style", "display:yes;");
		div_step2.Attributes.Add("style", "display:none;");
		CurrentStep.Value = "1";
	}

	/// <summary>
	/// Saves the upload under ~/upload/ and fills LiteralData with up to three raw lines in a
	/// textarea. It then passes the whole file text to InitCheckboxListCSVColumns to fill
	/// ListBoxFilterColumn. A non-empty result from CheckFileName aborts before anything is
	/// written.
	/// </summary>
	private void ReadFirstLines()
	{
		ErrorLabel.Text = "";
		String retString = "";

		String path = Server.MapPath("~/upload/");
		string filename = FileUpload.FileName;
		ErrorLabel.Text = ImportExport.CheckFileName(filename);
		if (!ErrorLabel.Text.Equals(""))
			return;

		if (!Directory.Exists(path))
			Directory.CreateDirectory(path);
		String file_path_name = path + filename;


		// A name clash is resolved by dropping the last four characters, such as .csv, and
		// appending -0, -1 and so on until the name is free. With data.csv and data-0.csv present,
		// the file is saved as data-1.csv.
		if (System.IO.File.Exists(file_path_name))
		{
			int i = 0;
			while (System.IO.File.Exists(path + filename.Substring(0, filename.Length - 4) + "-" + i + ".csv"))
				i++;
			filename = filename.Substring(0, filename.Length - 4) + "-" + i + ".csv";
			file_path_name = path + filename;
		}

		this.FileUpload.SaveAs(file_path_name);

		try
		{
			StreamReader sr = new StreamReader(file_path_name, Encoding.GetEncoding(Resource.CHARACTER_ENCODING));
			string line;
			// Read and display lines from the file until the end of 
			// the file is reached.
			long i = 0;
			// ReadLine is evaluated before the counter test, so when the file has more than three
			// lines a fourth one is read and discarded.
			while ((line = sr.ReadLine()) != null && i<3)
			{
				retString += line + System.Environment.NewLine;
				i++;
			}
			sr.Close();
		}
		catch (Exception)
		{

		}

		// Because the catch above discards read errors, a failed read leaves retString empty and
		// an empty textarea is shown.
		LiteralData.Text = "<textarea id='inputArea1' name='inputArea1' style='width: 660px; height: 100px; border: 1px solid #ccc; color:#0b6fa4'\">" + retString + "</textarea>";
		// Set CheckboxFilter Columns
		Logic.GetInstance(this).InitCheckboxListCSVColumns(System.IO.File.ReadAllText(file_path_name, Encoding.GetEncoding(Resource.CHARACTER_ENCODING)), ListBoxFilterColumn);
	}

	/// <summary>
	/// Finishes the wizard. It refreshes the attribute list and stops if that list is empty or no
	/// file is uploaded. Otherwise it imports the file, builds the result nodes on a background
	/// thread and redirects.
	/// </summary>
	protected void ButtonOKClicked(object sender, ImageClickEventArgs e)
	{
		UpdateEntityTypeOrAttributeChanged();
		if (ListBoxNodeNameEntity.Items.Count == 0)
		{
			ErrorLabel.Text = Resource.ERROR_MSG_EMPTY_ATTRIBUTES;
			return;
		}

		if (!FileUpload.HasFile)
		{
			ErrorLabel.Text = Resource.MSG_ERROR_PLEASE_SELECT_CSV_FILE;
			return;
		}

		String path = Server.MapPath("~/upload/");
		string filename = FileUpload.FileName;
		// The upload is imported afresh when its name differs from the one ButtonNextClicked saved
		// in CSVFileName, or while the step-1 format panel is visible. Otherwise the file already
		// saved under CSVFileName is imported and then deleted.
		if (!filename.Equals(CSVFileName.Value) || FileImportWithFormatFile_step1.Visible)
		{ // In case the user has forgotten to press import
			if (!Directory.Exists(path))
				Directory.CreateDirectory(path);
			FileUpload.SaveAs(path + filename);
			ErrorLabel.Text = ExecuteImport(path + filename);
			if (filename.Equals(CSVFileName.Value)) 
				File.Delete(path + filename);
			// Any import error returns the user to the step-1 panel with the message and skips
			// result creation.
			if (!ErrorLabel.Text.Equals(""))
			{
				div_step1.Attributes.Add("style", "display:yes;");
				div_step2.Attributes.Add("style", "display:none;");
				return;
			}
		}
		else
		{
			ErrorLabel.Text = ExecuteImport(path + CSVFileName.Value);
			File.Delete(path + CSVFileName.Value);
			if (!ErrorLabel.Text.Equals(""))
			{
				div_step1.Attributes.Add("style", "display:yes;");
				div_step2.Attributes.Add("style", "display:none;");
				return;
			}
		}

		// Call construction of result tables
		ServerAction serverAction = new ServerAction(ImportExport.PerformImportCalcResultsNodeCreate,
			new List<object> { Logic.GetInstance(), TextBoxName.Text, Logic.GetInstance(this).GetUserName() });
		// CheckThreadReady is polled with a 500 ms sleep between checks, so this request is held
		// until result creation reports ready.
		housebase.StartThread(serverAction);
		while (!housebase.CheckThreadReady(serverAction, 100))
			Thread.Sleep(500);

		CurrentStep.Value = "1";
		Response.Redirect("~/Default.aspx");
	}

	/// <summary>
	/// Takes one of two paths. When an entity type and an attribute are chosen, it builds a CSV
	/// format node tree from the column name boxes and returns. Otherwise it saves the upload, runs
	/// ExecuteImport and, on success, renders the preview table plus one list box and text box per
	/// column for step 2.
	/// </summary>
	protected void ButtonNextClicked(object sender, ImageClickEventArgs e)
	{
		UpdateEntityTypeOrAttributeChanged();

		if (!ListBoxEntityType.SelectedValue.Equals("") &&
			!string.IsNullOrEmpty(ListBoxNodeNameEntity.SelectedValue))
		{
			RelationType FapFt = RelationType.CreateRelationType(Resource.CSV_FORMAT_FILE);
			RelationType FapFa1 = RelationType.CreateRelationType(Resource.CSV_FORMAT_ATTRIBUTE1);
			// The format entity carries the configuration name and is stamped with the client,
			// domain and analysis names held by HouseBase.
			EntityValue formatEntity = new EntityValue(EntityType.CreateEntity(Resource.CSV_FORMAT), TextBoxName.Text);
			formatEntity.SetValue(housebase.MandClient, housebase.ClientName);
			formatEntity.SetValue(housebase.MandDomain, housebase.DomainNameDefault);
			formatEntity.SetValue(housebase.MandAnalysis, housebase.AnalysisNameDefault);
			// FormatFile Instance
			NodeValue niFormatFile = new NodeValue(formatEntity, formatEntity.NodeType, NodeValue.NODE_TYPE_ENTITY);
			// FormatFile configuration and the new header-table-name (also Entity)
			NodeValue niA1FormatFile = new NodeValue(formatEntity.EntityName, //entitynameA1
				EntityValue.CreateEntity(HouseBase.Instance.EntityTypeMain, "CSVFormat-" + TextBoxName.Text, TextBoxName.Text),
				FapFt.ParentRelType, EntityType.CreateEntity(Resource.CSV_FORMAT),
				FapFt.ChildRelType, EntityType.CreateEntity(Resource.CSV_FORMAT_FILE));
			// The new node list (LIST) or table created (may be the same instance as TAB1 or a new)
			NodeValue niA2FormatFile = new NodeValue(niA1FormatFile, EntityValue.CreateEntity(housebase.EntityTypeMemo,
				Resource.CSV_FORMAT + "-" + TextBoxName.Text + "-" + ListBoxNodeNameEntity.SelectedValue),
				FapFa1.ParentRelType, EntityType.CreateEntity(Resource.CSV_FORMAT),
				FapFa1.ChildRelType, EntityType.CreateEntity(Resource.CSV_FORMAT_ATTRIBUTE1));
			// niA3 is read back as the child of niA1 under the attribute relation, so it can be
			// made current together with niA2 below.
			NodeValue niA3FormatFile = niA1FormatFile.GetNodeValueChild(FapFa1.ChildRelType,
				EntityType.CreateEntity(Resource.CSV_FORMAT_ATTRIBUTE1));
			// Create all the column attributes
			int.TryParse(TableFileColumnCount.Value, out int columnCount);
			for (int row = 0; row < columnCount; row++)
			{
				String attributeName = ((TextBox)FindControl("TextBoxAttributeName" + row)).Text;
				// Each attribute name joins the chosen attribute, the selected file attribute
				// type, the 1-based column number and the column name before Utils.Shorten is
				// applied. For example, with hypothetical values, column index 2 named Width gives
				// Size-Text-3-Width.
				NodeValue.CreateNodeValueToParent(new EntityValue(EntityType.CreateEntity(Resource.CSV_FORMAT_ATTRIBUTE),
					Utils.Shorten(ListBoxNodeNameEntity.SelectedValue + "-" +
					ListBoxFileAttributeType.SelectedValue + "-" + (row + 1) + "-" + attributeName)),
					NodeValue.NODE_TYPE_ENTITY, niA2FormatFile, FapFa1.ParentRelType, FapFa1.ChildRelType, true);
			}
			UpdateCreateFormatFileFields(formatEntity, TextBoxName.Text);

			Logic logic = Logic.GetInstance(this);
			// The thread is named only when unnamed because Thread.Name can be set just once; a
			// second assignment throws InvalidOperationException.
			if (Thread.CurrentThread.Name == null)
				Thread.CurrentThread.Name = "ImportThread";

			// niA3 is made current before niA2, and SetDataInLogicalView is called only after both
			// are set.
			logic.UpdateCurrentNode(niA3FormatFile);
			logic.UpdateCurrentNode(niA2FormatFile);
			logic.SetDataInLogicalView();

			return; // have verified and finished the creation of the CSV Format 
		}

		ErrorLabel.Text = "";
		String path = Server.MapPath("~/upload/");
		string filename = FileUpload.FileName;
		ErrorLabel.Text = ImportExport.CheckFileName(filename);
		if (!ErrorLabel.Text.Equals(""))
		{
			div_step1.Attributes.Add("style", "display:yes;");
			div_step2.Attributes.Add("style", "display:none;");
			ButtonOK.Visible = false;
			ButtonNext.Visible = true;
			return;
		}

		if (!Directory.Exists(path))
			Directory.CreateDirectory(path);
		String file_path_name = path + filename;

		// Uses the same clash renaming as ReadFirstLines: the last four characters are replaced by
		// -0, -1 and so on plus .csv.
		if (System.IO.File.Exists(file_path_name))
		{
			int i = 0;
			while (System.IO.File.Exists(path + filename.Substring(0, filename.Length - 4) + "-"+ i + ".csv"))
				i++;
			filename = filename.Substring(0, filename.Length - 4) + "-" + i + ".csv";
			file_path_name = path + filename;
		}

		this.FileUpload.SaveAs(file_path_name);
		// The saved name is kept in the hidden field so that ButtonOKClicked can reuse this file
		// instead of saving the upload again.
		CSVFileName.Value = filename;
		ErrorLabel.Text = ExecuteImport(file_path_name);

		if (!ErrorLabel.Text.Equals(""))
		{
			div_step1.Attributes.Add("style", "display:yes;");
			div_step2.Attributes.Add("style", "display:none;");
			ButtonOK.Visible = false;
			ButtonNext.Visible = true;
			return;
		}

		// TextBoxLinesNo is entered 1-based and passed to ImportFile 0-based.
		int lineIdx = int.Parse(TextBoxLinesNo.Text) - 1;

		List<FileColumn> colList = ImportExport.GetInstance().ImportFile(file_path_name,
			Logic.GetInstance().GetAllAttributeTypes(),
			int.Parse(TextBoxFirstLineNo.Text), Thread.CurrentThread.CurrentCulture,
			TextBoxFilterText.Text, lineIdx, TextBoxLinesKeyWord.Text);
		// maxLineNo is the largest of the six line-number settings, which is the number of leading
		// lines the preview must cover. With child 2, data 5, attribute start 3, value 4, date
		// stop 1 and attribute stop 3, it is 5.
		int maxLineNo = MathAdd.Max(new int[] {int.Parse(TextBoxImportChildNoStart.Text),
				int.Parse(TextBoxImportDataStart.Text),
				int.Parse(TextBoxImportEntityAttributeStart.Text),
				int.Parse(TextBoxImportEntityValueStart.Text)});
		maxLineNo = MathAdd.Max(new int[] { maxLineNo, int.Parse(TextBoxImportDateStop.Text), int.Parse(TextBoxImportEntityAttributeStop.Text) });

		// Each lineList entry gathers all column values of one row, joined with newlines; only
		// rows below maxLineNo are filled and the rest stay empty. An empty column list makes
		// colList[0] throw ArgumentOutOfRangeException.
		List<String> lineList = Utils.GetList(colList[0].Values.Count, "");
		for (int row = 0; row < colList[0].Values.Count && row < maxLineNo; row++)
		{
			for (int colNo = 0; colNo < colList.Count; colNo++)
				lineList[row] += colList[colNo].Values[row].ToString() + System.Environment.NewLine;
		}

		TableFirstLinesInFile = new Table();
		TableRow tableTitleRow = new TableRow
		{
			ID = "TableRowEntityList",
			BackColor = Utils.ParseColor(Resource.COLOR_TABLE_ROW_TITLE)
		};
		TableFirstLinesInFile.Rows.Add(tableTitleRow);

		// First make the titles
		string localFileName = filename;
		// get the instance: normal instance or file instance from the server
		HouseBase houseBaseInstance = HouseBase.Instance;
		// When a network server node exists, column names are checked against that server's
		// database instance instead of the local singleton.
		if (Logic.GetInstance(this).GetNetworkServerNode(this) != null)
			houseBaseInstance = Logic.GetInstance(this).GetNetworkServerDatabaseInstance(this);

		// create title
		TableCell titletc = new TableCell
		{
			HorizontalAlign = HorizontalAlign.Center,
			Text = Resource.CSV_IMPORT_LINE_NUMBER
		};
		tableTitleRow.Cells.Add(titletc);
		foreach (FileColumn fileColumn in colList)
		{
			titletc = new TableCell
			{
				Width = Unit.Pixel(150),
				HorizontalAlign = HorizontalAlign.Left
			};
			// Entity attributes and relation types get their own title colours; other columns keep
			// the title row's colour.
			if (houseBaseInstance.IsEntityAttribute(fileColumn.Name)) // Entity attribute Titels
				titletc.BackColor = Utils.ParseColor(Resource.COLOR_ENTITY_ATTRIBUTE_TITLE);
			else if (houseBaseInstance.IsRelationType(fileColumn.Name)) //Entity relation Titels
				titletc.BackColor = Utils.ParseColor(Resource.COLOR_RELATION_TITLE);
			titletc.Text = fileColumn.Name;
			tableTitleRow.Cells.Add(titletc);
		}

		// Then make 15 sample rows
		int sampleSize = Math.Min(maxLineNo * 3, 15);
		for (int row = 0; row < sampleSize; row++)
		{
			int linePos = row / maxLineNo;
			if (linePos * maxLineNo < lineList.Count)
			{
				String[] columns = lineList[linePos * maxLineNo].Split(Utils.SplitDelimiter, StringSplitOptions.None);
				// A row is drawn only if the split yields exactly one value per column, which also
				// keeps the index into colList below in range.
				if (columns.Length == colList.Count)
				{
					// row % maxLineNo is the 0-based line within the header block. It is marked
					// red when it is the first line, blue for the child, data and date-stop lines,
					// and green for the attribute and value lines. Only the first matching case
					// applies, so if two settings name the same line, the earlier case wins.
					string switchStr = row % maxLineNo == int.Parse(TextBoxFirstLineNo.Text) - 1 ? " red" : "";
					switch (row % maxLineNo)
					{
						case int n when (n == int.Parse(TextBoxImportChildNoStart.Text) - 1):
							switchStr += " blue";
							break;
						case int n when (n == int.Parse(TextBoxImportDataStart.Text) - 1):
							switchStr += " blue";
							break;
						case int n when (n == int.Parse(TextBoxImportEntityAttributeStart.Text) - 1):
							switchStr += " green";
							break;
						case int n when (n == int.Parse(TextBoxImportEntityValueStart.Text) - 1):
							switchStr += " green";
							break;
						case int n when (n == int.Parse(TextBoxImportDateStop.Text) - 1):
							switchStr += " blue";
							break;
						case int n when (n == int.Parse(TextBoxImportEntityAttributeStop.Text) - 1):
							switchStr += " green";
							break;
						default:
							break;
					}

					// Table row
					TableRow tr = Utils.GetTableRow(linePos, switchStr, false, false, false, false,
						new Dictionary<String, String>());
					// linecounter column
					Utils.AddCell0Table(tr, (row % maxLineNo) + 1, switchStr, false, false, false);

					int i = 0;
					// Value columns
					foreach (String column in columns)
					{
						// Columns with no Assigned type are shaded grey and assigned ones white,
						// on top of the row's line colour.
						string cellStr = switchStr + (colList[i].Assigned.Equals("") ? " grey" : " white");
						TextTableCell tc = Utils.GetTableCell4ColValue(houseBaseInstance, row % maxLineNo, localFileName, column, false,
							ImportExport.GetInstance());
						Utils.AddCellTableHover(tc, (row % maxLineNo) + 1, cellStr);
						tr.Cells.Add(tc);
						i++;
					}
					TableFirstLinesInFile.Rows.Add(tr);
				}
			}
		}

		String htmlCode = "";
		TableFirstLinesInFile.Font.Size = FontUnit.Medium;
		htmlCode += Utils.GetPageDiff(2) + "<div style='overflow-x: scroll-x; min-height:300px; width:840px; padding:2px; border:2px solid gray'>";
		// TableTitle and content but without EntityListView in Windows explorer style
		htmlCode += Utils.RenderTable(TableFirstLinesInFile);
		htmlCode += Utils.GetPageDiff(-2) + "\n" + "</div>";
		htmlCode += Utils.GetPageDiff(-7);

		LiteralData.Text = htmlCode;

		div_step1.Attributes.Add("style", "display:none;");
		div_step2.Attributes.Add("style", "display:yes;");

		// A start or stop box becomes read-only when some column was already assigned the matching
		// data type, so the file's own assignment wins over a typed line number. The first line
		// number is locked regardless.
		TextBoxImportChildNoStart.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_CHILD_NO.ToString()));
		TextBoxImportDataStart.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_VALUE.ToString()));
		TextBoxImportDateStop.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_DATE_TO.ToString()));
		TextBoxImportEntityAttributeStart.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_ATTRIBUTE.ToString()));
		TextBoxImportEntityAttributeStop.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_ATTRIBUTE.ToString()));
		TextBoxImportEntityValueStart.ReadOnly = colList.Exists(col => col.Assigned.Equals(Resource.DATA_TYPE_ATTR_VALUE.ToString()));
		TextBoxFirstLineNo.ReadOnly = true;
		ListBoxRelationType1.Enabled = false; // already determined

		// Stored so that later postbacks re-create exactly this many column control pairs.
		TableFileColumnCount.Value = colList.Count + "";
		for (int i = 0; i < colList.Count; i++)
		{
			System.Web.UI.LiteralControl literalControl = new System.Web.UI.LiteralControl(@"
      <tr>
                <td>
                    <b>
                        " + Resource.CONFIG_IMPORT_CSV_COLUMN + ": " + (i + 1) + " " + Resource.CONFIG_IMPORT_CSV_TYPE + @" 
                    </b> 
                </td>
                <td>");

			Controls.Add(literalControl);

			// SetVisibilityOfDynamicControls may already have created this control on this
			// postback; FindControl reuses it and otherwise a new one is made. ReloadControl
			// detaches it so that Controls.Add places it after the literal just written, keeping
			// the row markup in order.
			ListBox listBox = FindControl("ListBoxFileAttributeType" + i) as ListBox ?? NewFileAttributeTypeListBox();
			listBox.ID = "ListBoxFileAttributeType" + i;
			listBox.Attributes.Add("onselectedindexchanged", "ListFileAttributeTypeChanged(this, " + i + ")");
			listBox.SelectedIndex = Logic.GetInstance().GetIndexInFileAttributeType(this, colList[i].Type);
			Controls.Add(ReloadControl(listBox));

			literalControl = new System.Web.UI.LiteralControl("</td>\r\n                <td>" + Resource.CONFIG_IMPORT_CSV_NAME + @" </td>
                <td>");
			Controls.Add(literalControl);

			TextBox textBox = FindControl("TextBoxAttributeName" + i) as TextBox ?? new TextBox();
			textBox.ID = "TextBoxAttributeName" + i;
			textBox.BackColor = Utils.ParseColor(Resource.COLOR_TEXTBOX_BACKGROUND);
			textBox.ReadOnly = true;
			textBox.Width = Unit.Parse("220");
			// Shows the assigned type when there is one, otherwise the column's header name.
			textBox.Text = colList[i].Assigned.Equals("") ? colList[i].Name : colList[i].Assigned;
			Controls.Add(ReloadControl(textBox));

			literalControl = new System.Web.UI.LiteralControl("</td>\r\n            </tr>");
			Controls.Add(literalControl);
		}
		CurrentStep.Value = "2";
	}

	protected void OnCheckBoxIfExistOverwriteCheckedChanged(Object sender, EventArgs e)
	{
		ErrorLabel.Text = "";
	}

	/// <summary>
	/// Runs ImportExport.PerformImport on a background thread with the file at path and all wizard
	/// settings, then waits for it. Blank or non-numeric start fields are reset to 1 and written
	/// back, because int.Parse below re-reads those boxes. TextBoxImportDateStop, TextBoxLinesNo,
	/// TextBoxImportNodeNr and TextBoxName are parsed directly and throw FormatException when not
	/// numeric.
	/// </summary>
	private String ExecuteImport(String path)
	{
		// A configuration name containing csv in any letter case is rejected with an explanatory
		// message before any work is done.
		if (TextBoxName.Text.ToLower().Contains("csv"))
		{ // Only allow format files no CSVExtra files
			return Resource.MSG_EXPLAIN_NAME_FORMAT_FILE_NO_NOT_CONTAIN_CSV;
		}

		int entityValueStart, dateStart, childStart, dataStart, filterColPos, lineIdx;

		// Start line number to read in CSV file
		if (!int.TryParse(TextBoxImportEntityValueStart.Text, out entityValueStart))
		{ // default is no header 
			entityValueStart = 1;
			TextBoxImportEntityValueStart.Text = "" + entityValueStart;
		}

		// Start line number to read in CSV file date
		if (!int.TryParse(TextBoxImportDateStart.Text, out dateStart))
		{ // default is no date
			dateStart = 1;
			TextBoxImportDateStart.Text = "" + dateStart;
		}

		// Start line number to read in CSV file childno
		if (!int.TryParse(TextBoxImportChildNoStart.Text, out childStart))
		{ // default is no child
			childStart = 1;
			TextBoxImportChildNoStart.Text = "" + childStart;
		}
		// Start Line number of data value
		if (!int.TryParse(TextBoxImportDataStart.Text, out dataStart))
		{ // default is no data import, you can import later in basedata
			dataStart = 1;
			TextBoxImportDataStart.Text = "" + dataStart;
		}
		if (!int.TryParse(TextBoxFirstLineNo.Text, out int firstLineNo))
		{
			firstLineNo = 1;
			TextBoxFirstLineNo.Text = "" + firstLineNo;
		}
		// filterColPos stays 0 when the filter column box is not a number.
		int.TryParse(TextBoxFilterColumn.Text, out filterColPos);

		lineIdx = int.Parse(TextBoxLinesNo.Text) - 1;

		bool checkBoxHasHeaderRowChecked = CheckBoxHasHeaderRow.Checked;

		ServerAction copyServerAction;

		// With a header row, the data start passed is one line after firstLineNo, and firstLineNo
		// itself is passed as well. ListBoxEntityType index 0 selects TYPE_ENTITY and any other
		// index selects TYPE_LINK. Today's date is formatted with Resource.CULTURE.
		copyServerAction = new ServerAction(ImportExport.PerformImport, new List<Object> { Logic.GetInstance(), int.Parse(TextBoxName.Text),
							TextBoxImportEntityName.Text, ListBoxNodeNameEntity.SelectedValue,
							int.Parse(TextBoxImportNodeNr.Text),
							ListBoxEntityType.SelectedIndex == 0 ? EntityType.TYPE_ENTITY : EntityType.TYPE_LINK,
							path,
							ListBoxEntityType.SelectedValue,
							ListBoxLinkType.SelectedValue, DateTime.Today.ToString(Resource.CULTURE),
							checkBoxHasHeaderRowChecked ? firstLineNo + 1 : firstLineNo,
							firstLineNo,
							int.Parse(TextBoxImportDateStart.Text),
							int.Parse(TextBoxImportDateStop.Text),
							int.Parse(TextBoxImportChildNoStart.Text),
							int.Parse(TextBoxImportDataStart.Text),
							CheckBoxFilter.Checked, TextBoxFilterText.Text, filterColPos,
							checkBoxHasHeaderRowChecked, lineIdx,
							TextBoxLinesKeyWord.Text, TextBoxDelimiter.Text,
							int.Parse(ListBoxDateNodeType.SelectedValue),
							CheckBoxIfExistOverwrite.Checked,
							Logic.GetInstance(this).GetUserName(),
							TextBoxIfExistOverwriteEntityType.Text, TextBoxIfExistOverwriteEntityValueType.Text,
							TextBoxIfExistOverwriteIgnoreChildNo.Text,
							null});
		housebase.StartThread(copyServerAction);
		while (!housebase.CheckThreadReady(copyServerAction))
		{
			Thread.Sleep(500);
		}
		// Check and return errormessage if any
		if (copyServerAction.OutputValue.ToString().Length > 5 && int.TryParse(copyServerAction.OutputValue.ToString().Split(' ')[0], out int res))
			return copyServerAction.OutputValue.ToString();

		return "";
	}

	protected void ListBoxImportTypeSelectedIndexChanged(Object sender, EventArgs e)
	{
		UpdateEntityTypeOrAttributeChanged();
	}

	/// <summary>
	/// Enables the link or the attribute controls to match the selected entity type and decides
	/// whether OK or Next is shown. It then refills ListBoxNodeNameEntity with relation attribute
	/// names for TYPE_ENTITY, or with relation type names for any other value. For a value other
	/// than the two types, the enable and visibility settings stay unchanged, but the list is still
	/// filled as for a link.
	/// </summary>
	private void UpdateEntityTypeOrAttributeChanged()
	{
		if (ListBoxEntityType.SelectedValue.Equals(EntityType.TYPE_ENTITY))
		{
			TextBoxLink.Enabled = false;
			ListBoxLinkType.Enabled = false;

			TextBoxAttribute.Enabled = true;
			ListBoxNodeNameEntity.Enabled = true;
			ButtonOK.Visible = true;
			ButtonNext.Visible = false;
		}
		else if (ListBoxEntityType.SelectedValue.Equals(EntityType.TYPE_LINK))
		{
			TextBoxLink.Enabled = true;
			ListBoxLinkType.Enabled = true;

			TextBoxAttribute.Enabled = false;
			ListBoxNodeNameEntity.Enabled = false;
			// For links, OK shows only when Count2 equals 2 and Next shows otherwise, so exactly
			// one of the two is visible.
			ButtonOK.Visible = Count2 == 2; // Only if linkType is selected
			ButtonNext.Visible = Count2 != 2; // Only if linkType is selected
		}

		// The list is cleared first so that repeated calls do not pile up duplicate items.
		ListBoxNodeNameEntity.Items.Clear();
		List<String> attributeList = null;
		if (ListBoxEntityType.SelectedValue.Equals(EntityType.TYPE_ENTITY))
		{ // Entity
			attributeList = DAO.GetInstance().GetAllAttributesOfRelations(ListBoxEntityType.SelectedValue);
		}
		else
		{ //Link
			ListBoxNodeNameEntity.Items.Clear();
			string[] itemsAdd = DAO.GetInstance().GetEntityRelationTypes(DAO.GetInstance().GetEntityType(ListBoxEntityType.SelectedValue));
			ListItem[] listItems = new ListItem[itemsAdd.Length];
			for (int i = 0; i < itemsAdd.Length; i++)
				listItems[i] = new ListItem(itemsAdd[i], itemsAdd[i]);
			ListBoxNodeNameEntity.Items.AddRange(listItems);
		}
		if (attributeList != null)
		{
			ListItem[] listItems = new ListItem[attributeList.Count];
			for (int i = 0; i < attributeList.Count; i++)
				listItems[i] = new ListItem(attributeList[i], attributeList[i]);
			ListBoxNodeNameEntity.Items.AddRange(listItems);
		}
	}

	/// <summary>
	/// An empty step or step 0 shows panel 1. Any other value, including "1", shows panel 2 and
	/// re-creates TableFileColumnCount pairs of list box and text box with the IDs
	/// ButtonNextClicked uses, so FindControl and posted values find them. Click handlers that run
	/// later may set the panel styles again.
	/// </summary>
	private void SetVisibilityOfDynamicControls()
	{
		if (string.IsNullOrEmpty(CurrentStep.Value) || "0".Equals(CurrentStep.Value))
		{
			div_step1.Attributes.Add("style", "display:yes;");
			div_step2.Attributes.Add("style", "display:none;");
		}
		else
		{
			div_step1.Attributes.Add("style", "display:none;");
			div_step2.Attributes.Add("style", "display:yes;");

			if (int.TryParse(TableFileColumnCount.Value, out int columnCount))
			{
				for (int i = 0; i < columnCount; i++)
				{
					ListBox listBox = NewFileAttributeTypeListBox();
					listBox.ID = "ListBoxFileAttributeType" + i;
					listBox.Attributes.Add("onselectedindexchanged", "ListFileAttributeTypeChanged(this, " + i + ")");
					Controls.Add(ReloadControl(listBox));
					TextBox textBox = new TextBox();
					textBox.ID = "TextBoxAttributeName" + i;
					Controls.Add(ReloadControl(textBox));
				}
			}
		}
	}

	/// <summary>
	/// Detaching the control from any current parent makes the following Controls.Add append it at
	/// the end, even when it was already in the tree.
	/// </summary>
	private Control ReloadControl(Control cntrl)
	{
		Control parent = cntrl.Parent;
		parent?.Controls.Remove(cntrl);
		return cntrl;
	}

	private ListBox NewFileAttributeTypeListBox()
	{
		// Items are copied from the template ListBoxFileAttributeType, so every column list offers
		// the same choices.
		ListBox listBox = new ListBox();
		// Own items for each list box, as a ListItem keeps its own selection.
		foreach (ListItem item in ListBoxFileAttributeType.Items)
			listBox.Items.Add(new ListItem(item.Text, item.Value));
		return listBox;
	}

	protected void ButtonPrevStep2Clicked(object sender, ImageClickEventArgs e)
	{
		div_step1.Attributes.Add("style", "display:yes;");
		div_step2.Attributes.Add("style", "display:none;");
		CurrentStep.Value = "1";
	}

	/// <summary>
	/// Copies the column types into the name boxes. A column typed as the format attribute or
	/// attribute1 takes that type name as its name, and other columns keep their text. Setting the
	/// step to 0 means the next request shows step 1 and does not re-create the column controls.
	/// </summary>
	protected void ButtonStep2NextClicked(object sender, ImageClickEventArgs e)
	{
		// Without a stored column count nothing changes and the current panel stays as it is.
		if (!int.TryParse(TableFileColumnCount.Value, out int columnCount))
			return;

		for (int i = 0; i < columnCount; i++)
		{
			String currentValue = ((TextBox)FindControl("TextBoxAttributeName" + i)).Text;
			if (((ListBox)FindControl("ListBoxFileAttributeType" + i)).SelectedValue.Equals(Resource.CSV_FORMAT_ATTRIBUTE.ToString()))
				((TextBox)FindControl("TextBoxAttributeName" + i)).Text = Resource.CSV_FORMAT_ATTRIBUTE.ToString();
			else if (((ListBox)FindControl("ListBoxFileAttributeType" + i)).SelectedValue.Equals(Resource.CSV_FORMAT_ATTRIBUTE1.ToString()))
				((TextBox)FindControl("TextBoxAttributeName" + i)).Text = Resource.CSV_FORMAT_ATTRIBUTE1.ToString();
			else
				((TextBox)FindControl("TextBoxAttributeName" + i)).Text = currentValue;
		}
		div_step1.Attributes.Add("style", "display:none;");
		div_step2.Attributes.Add("style", "display:yes;");

		CurrentStep.Value = "0";
	}
}
