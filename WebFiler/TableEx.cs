using System;
using System.Collections.Generic;
using System.Web.UI.WebControls;
using System.Linq;
using System.IO;
using System.Web.UI;
using System.Drawing;
using Image = System.Web.UI.WebControls.Image;

namespace WebFiler {
    /// <summary>
    /// Class      : TableEx
    ///
    /// The TableEx class builds the System.Web.UI.WebControls.Table that holds all table elements.
    /// </summary>
    public class TableEx {
        Table table;
        private string[] fileArray;
        private string directoryPath;
        private Page page;
        private bool onRootBrowseUp;
        private string siteRootDirectory;

        /// <summary>
        /// TableEx constructor creates the table and its elements and given a Root Directory path, sets the table base navigation 
        /// to that root directory and can create a hyperlink to navigate up a directory from root.
        /// </summary>
        /// <param name="Page">The page this table will be attached to.</param>
        /// <param name="Root">The root directory path.</param>
        /// <param name="isBrowseParentAllowed">Whether or not a user can navigate up a directory from the root directory.</param>
        public TableEx(Page Page, string Root, bool isBrowseParentAllowed) {
            page = Page;
            siteRootDirectory = page.Request.FilePath;
            directoryPath = Root;
            onRootBrowseUp = isBrowseParentAllowed;
            string[] filesArray = Directory.GetFiles(directoryPath);
            string[] solesArray = Directory.GetDirectories(directoryPath);
            fileArray = new string[filesArray.Length + solesArray.Length];
            solesArray.CopyTo(fileArray, 0); //copy folders to index 0 of fileArray
            filesArray.CopyTo(fileArray, solesArray.Length); //copy files to index after folders
        }

        /// <summary>
        /// Returns a created table to render.
        /// </summary>
        /// <returns>Returns the table to render to the browser.</returns>
        public Table Create() {
            table = new Table();
            SetTableHeader();
            OnRootBrowseUp();
            SetTableData();
            /*** Configuration for the Table holding the file directory ***/
            table.BorderColor = Color.DimGray;
            table.BorderStyle = BorderStyle.Solid;
            table.BorderWidth = Unit.Pixel(Filer.W_PX_ONE);
            table.CellPadding = Filer.W_PX_THREE;
            table.GridLines = GridLines.Both;
            table.Style.Add(Resources.Strings.BorderCollapse, Resources.Strings.Collapse);
            return table;
        }

        /*******************************************************************************/

        /// <summary>
        /// Creates table header that describes the columns of the file information to display.
        /// </summary>
        private void SetTableHeader() {
            TableRow row = new TableRow();
            /* name main header */
            TableCell cell = new TableCell();
            cell.Text = Resources.Strings.Name;
            row.Cells.Add(cell);
            /* size main header */
            cell = new TableCell();
            cell.HorizontalAlign = HorizontalAlign.Right;
            cell.Text = Resources.Strings.Size;
            row.Cells.Add(cell);
            /* Type header */
            cell = new TableCell();
            cell.Text = Resources.Strings.Type;
            row.Cells.Add(cell);
            /* Read-only header */
            cell = new TableCell();
            cell.HorizontalAlign = HorizontalAlign.Center;
            cell.Text = Resources.Strings.RO;
            cell.ToolTip = Resources.Strings.FileIsReadOnly;
            row.Cells.Add(cell);
            /* Last Accessed header */
            cell = new TableCell();
            cell.Text = Resources.Strings.Accessed;
            row.Cells.Add(cell);
            /* Last Modified header */
            cell = new TableCell();
            cell.Text = Resources.Strings.Modified;
            row.Cells.Add(cell);
            /* Actions header */
            cell = new TableCell();
            cell.Text = Resources.Strings.Actions;
            cell.HorizontalAlign = HorizontalAlign.Center;
            row.Cells.Add(cell);
            /* set header row parameters and add to the table */
            row.BackColor = Color.LightGray;
            table.Rows.AddAt(Filer.I_ZERO, row);
        }

        /// <summary>
        /// If browsing up from the root directory is allowed, then this method will set a table row 
        /// to allow user to navigate back up the directory structure and makes the Browse Up button visible.
        /// </summary>
        private void OnRootBrowseUp() {
            if (onRootBrowseUp) {
                TableRow row = new TableRow();
                /* image icon holder */
                TableCell cell = new TableCell();
                /* folder-up icon 1st icon */
                Image image = new Image();
                image.ImageUrl = page.ClientScript.GetWebResourceUrl(typeof(Filer), Resources.Strings.PNG_FOLDER_UP);
                image.ImageAlign = ImageAlign.AbsBottom;
                image.Style.Add(Resources.Strings.PaddingRight, Resources.Strings.FivePX);
                cell.Controls.AddAt(Filer.I_ZERO, image);
                /* navigate up root path hyperlink 2nd icon */
                DirectoryInfo directoryInfo = new DirectoryInfo(directoryPath);
                string parentDirectory = directoryInfo.Parent != null ? directoryInfo.Parent.FullName : directoryInfo.FullName;
                HyperLink parentHyperLink = new HyperLink() { Text = Resources.Strings.FolderUpText, NavigateUrl = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.RootNavigate, siteRootDirectory, PathEncoder.Encode(parentDirectory)) };
                cell.Controls.AddAt(Filer.I_ONE, parentHyperLink);
                /* create remaining cells for browse up row */
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                cell = new TableCell();
                row.Cells.Add(cell);
                /* set latest row parameters and add to the table */
                table.Rows.AddAt(Filer.I_ONE, row);
                Button browseUpButton = (Button)page.FindControl(EncryptedStrings.Get(Filer.I_FIFTY_TWO));
                browseUpButton.Visible = true;
            }
        }

        /// <summary>
        /// This method executes being a foreach statement to iterate over the file and folder list of files/folders to create table rows 
        /// of that information. i.e. file name, last access time, file type/extenstion, etc. 
        /// </summary>
        private void SetTableData() {
            foreach (string file in fileArray) {
                FileInfo fileInfo = new FileInfo(file);
                if ((fileInfo.Attributes & FileAttributes.Hidden) != FileAttributes.Hidden && (fileInfo.Attributes & FileAttributes.System) != FileAttributes.System) {
                    TableRow row = new TableRow();
                    if (fileInfo.Attributes.HasFlag(FileAttributes.Directory)) {
                        /* icon and folder navigate hyperlink to access folder */
                        TableCell cell = new TableCell();
                        Image image = new Image();
                        image.ImageUrl = page.ClientScript.GetWebResourceUrl(typeof(Filer), Resources.Strings.PNG_FOLDER);
                        image.ImageAlign = ImageAlign.AbsBottom;
                        image.Style.Add(Resources.Strings.PaddingRight, Resources.Strings.FivePX);
                        cell.Controls.AddAt(Filer.I_ZERO, image);
                        HyperLink folderHyperLink = new HyperLink() { Text = System.Web.HttpUtility.HtmlEncode(fileInfo.Name), NavigateUrl = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.RootNavigate, siteRootDirectory, PathEncoder.Encode(fileInfo.FullName)) };
                        cell.Controls.AddAt(Filer.I_ONE, folderHyperLink);
                        row.Cells.Add(cell);
                    } else {
                        /* icon and file hyperlink to open file */
                        TableCell cell = new TableCell();
                        Image image = new Image();
                        image.ImageUrl = page.ClientScript.GetWebResourceUrl(typeof(Filer), Resources.Strings.PNG_FILE);
                        image.ImageAlign = ImageAlign.AbsBottom;
                        image.Style.Add(Resources.Strings.PaddingRight, Resources.Strings.FivePX);
                        cell.Controls.AddAt(Filer.I_ZERO, image);
                        HyperLink fileHyperLink = new HyperLink() { Text = System.Web.HttpUtility.HtmlEncode(fileInfo.Name), NavigateUrl = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.FileOpen, PathEncoder.Encode(fileInfo.FullName)) };
                        cell.Controls.AddAt(Filer.I_ONE, fileHyperLink);
                        row.Cells.Add(cell);
                    }
                    /* file length/size/folder empty and cell alignment */
                    TableCell cellRight = new TableCell();
                    cellRight.HorizontalAlign = HorizontalAlign.Right;
                    {
                        bool isDir = fileInfo.Attributes.HasFlag(FileAttributes.Directory);
                        cellRight.Text = isDir ? string.Empty : FileLengthToString(fileInfo.Length);
                    }
                    row.Cells.Add(cellRight);
                    /* add file extension */
                    TableCell cellType = new TableCell();
                    {
                        string Unknown = Resources.Strings.Unknown, Folder = Resources.Strings.Folder, Period = Resources.Strings.Period;
                        cellType.Text = string.IsNullOrEmpty(fileInfo.Extension) ? fileInfo.Attributes.HasFlag(FileAttributes.Directory) ? Folder : Unknown : System.Web.HttpUtility.HtmlEncode(fileInfo.Extension.Replace(Period, string.Empty).ToLowerInvariant());
                    }
                    row.Cells.Add(cellType);
                    /* read-only boolean */
                    TableCell cellReadOnly = new TableCell();
                    cellReadOnly.HorizontalAlign = HorizontalAlign.Center;
                    cellReadOnly.VerticalAlign = VerticalAlign.Middle;
                    cellReadOnly.Text = fileInfo.IsReadOnly ? Resources.Strings.IsReadOnly : string.Empty;
                    cellReadOnly.ForeColor = Color.MidnightBlue;
                    cellReadOnly.Font.Bold = true;
                    row.Cells.Add(cellReadOnly);
                    /* last time the file was accessed last */
                    TableCell cellLastAccess = new TableCell();
                    cellLastAccess.Text = fileInfo.LastAccessTime.ToString();
                    row.Cells.Add(cellLastAccess);
                    /* last time the file was modified last */
                    TableCell cellLastModified = new TableCell();
                    cellLastModified.Text = fileInfo.LastWriteTime.ToString();
                    row.Cells.Add(cellLastModified);
                    /* icons for actions Rename and Delete are created for each row to act on a selected file/folder.       
                       Action icons are placed in the Actions cell and then the cell is added to the row and then row saved in the table. */
                    TableCell cellActions = new TableCell();
                    ImageButton renameIcon = new ImageButton();
                    {
                        renameIcon.ImageUrl = page.ClientScript.GetWebResourceUrl(typeof(Filer), Resources.Strings.PNG_RENAME);
                        renameIcon.ToolTip = Resources.Strings.Rename;
                        renameIcon.Command += OnRenameIconCommand;
                        renameIcon.CommandArgument = fileInfo.FullName;
                        renameIcon.Style.Add(Resources.Strings.PaddingRight, Resources.Strings.ThreePX);
                        cellActions.Controls.AddAt(Filer.I_ZERO, renameIcon);
                    }
                    ImageButton deleteIcon = new ImageButton();
                    {
                        deleteIcon.ImageUrl = page.ClientScript.GetWebResourceUrl(typeof(Filer), Resources.Strings.PNG_DELETE);
                        deleteIcon.ToolTip = Resources.Strings.Delete;
                        deleteIcon.Command += OnDeleteIconCommand;
                        deleteIcon.CommandArgument = fileInfo.FullName;
                        string deleteIconDialogScript = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.DeleteMessage, System.Web.HttpUtility.JavaScriptStringEncode(fileInfo.Name));
                        SetDialogBoxScript(deleteIcon, deleteIconDialogScript);
                    }
                    cellActions.Controls.AddAt(Filer.I_ONE, deleteIcon);
                    row.Cells.Add(cellActions);
                    table.Rows.Add(row);
                }
            }
        }

        /// <summary>
        /// The OnRenameIconCommand handles accepting the command event arguments from the clicked on rename icon and creates a new uri string 
        /// to redirect to using the clicked on rename icon arguments and the TableEx's variables.
        /// </summary>
        /// <param name="sender">The origin of the command event.</param>
        /// <param name="e">The arguments passed with the command event.</param>
        private void OnRenameIconCommand(object sender, CommandEventArgs e) {
            string renameFileFullPathName = e.CommandArgument.ToString();
            string urlString = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.RenameUrl, PathEncoder.Encode(directoryPath), PathEncoder.Encode(renameFileFullPathName));
            System.Web.HttpContext.Current.Response.Redirect(urlString, true);
        }

        /// <summary>
        /// The OnDeleteIconCommand handles the command event to delete a file/folder when the delete button is clicked on and creates 
        /// a new uri string to redirect to using the clicked on delete icon arguments and the TableEx variables.
        /// </summary>
        /// <param name="sender">The origin of the command event.</param>
        /// <param name="e">The arguments passed with the command event.</param>
        private void OnDeleteIconCommand(object sender, CommandEventArgs e) {
            string fileFullPath = e.CommandArgument.ToString();
            FileInfo fileInfo = new FileInfo(fileFullPath);
            if (fileInfo.Attributes.HasFlag(FileAttributes.Directory)) {
                DeleteFullDirectory(fileFullPath);
            } else {
                fileInfo.Attributes = FileAttributes.Normal;
                File.Delete(fileFullPath);
            }
            string urlString = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.DeleteUrl, PathEncoder.Encode(directoryPath));
            System.Web.HttpContext.Current.Response.Redirect(urlString, true);
        }

        /// <summary>
        /// The FileLengthToString method return a string representation of a files size in bytes.
        /// </summary>
        /// <param name="length">The length of the file.</param>
        /// <returns>Returns a string of the file length, b, kb, mb, gb.</returns>
        private static string FileLengthToString(long length) {
            decimal result = 0m;
            string after;
            if (length >= 1073741824L) {
                result = decimal.Divide(length, 1073741824L);
                after = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.FFSGB, result);
            } else if (length >= 1048576L) {
                result = decimal.Divide(length, 1048576L);
                after = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.FFSMB, result);
            } else if (length >= 1024L) {
                result = decimal.Divide(length, 1024L);
                after = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.FFSKB, result);
            } else if (length > 0L & length < 1024L) {
                result = length;
                after = string.Format(System.Globalization.CultureInfo.InvariantCulture, Resources.Strings.FFSB, result);
            } else {
                after = Resources.Strings.FFS0;
            }
            return after;
        }

        /// <summary>
        /// The SetDialogBoxScript method is passed a WebControl like a Button or ImageButton with other parameters to set the 
        /// onclick attribute with the confirm method to create a confirm dialog window to be displayed when a user clicks on the control.
        /// </summary>
        /// <param name="webControl"></param>
        /// <param name="dialogText"></param>
        private static void SetDialogBoxScript(WebControl webControl, string dialogText) {
            if (webControl != null) {
                webControl.Attributes[EncryptedStrings.Get(Filer.I_SEVENTY)] =
                EncryptedStrings.Get(Filer.I_EIGHTY_EIGHT) + dialogText + EncryptedStrings.Get(Filer.I_ONE_HUNDRED_THIRTY_EIGHT);
            }
        }

        /// <summary>
        /// The DeleteFullDirectory method recursively deletes a directory path given, including all sub-folders and files.
        /// </summary>
        /// <param name="path">The path of the directory to delete.</param>
        private static void DeleteFullDirectory(string path) {
            DirectoryInfo directoryInfo = new DirectoryInfo(path);
            Stack<DirectoryInfo> dirStack = new Stack<DirectoryInfo>();
            dirStack.Push(directoryInfo);
            while (dirStack.Count > Filer.I_ZERO) {
                DirectoryInfo dir = dirStack.Pop();
                dir.Attributes = FileAttributes.Normal;
                DirectoryInfo[] subDirs = dir.GetDirectories();
                foreach (DirectoryInfo subDir in subDirs) {
                    dirStack.Push(subDir);
                }
                FileInfo[] files = dir.GetFiles();
                foreach (FileInfo fileInfo in files) {
                    fileInfo.Attributes = FileAttributes.Normal;
                    fileInfo.Delete();
                }
            }
            directoryInfo.Delete(true);
        }
    }
}
