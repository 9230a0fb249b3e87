/*
 * Imports pledges from a delimited text file or a single-table XML file into the database.
 * Accepting a file in the dialog resets the form, parses the file into a DataTable shown in the
 * preview grid, and lists its columns beside the Pledges table's columns read from
 * information_schema. The user pairs one file column with one database column at a time, and each
 * pair is stored in the relationship list as "fileColumn+databaseColumn". Import checks for a
 * DonorID link, renames the table's columns to their linked database names, drops unlinked columns
 * and builds one Pledge per row, leaving only the failed rows in the grid. Changing the separator
 * or the header option reparses the file and clears all links.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Globalization;

using Fundraising.BusinessLayer;
using Fundraising.DataLayer;

namespace Fundraising
{
    public partial class ImportPledgesForm : System.Windows.Forms.Form
    {
        
        /// <summary>
        /// The file chosen in the dialog; ParseFile sets it, and the text and XML parsers read from
        /// it.
        /// </summary>
        System.IO.FileInfo file;
        /// <summary>
        /// Reader shared by ParseTextFile and CreateTable: ParseTextFile reads the first line and
        /// then reopens the file, so CreateTable starts again at the top.
        /// </summary>
        System.IO.StreamReader streamReader;
        System.Data.DataColumn[] dataColumnsArray;
        /// <summary>
        /// The parsed import data bound to the preview grid; Save reads its rows by database column
        /// name after ModifyDataTableforSave renames them, and removes each row that is added.
        /// </summary>
        System.Data.DataTable dataTable;
        /// <summary>
        /// True while exactly one file column is selected; together with listTwo it decides whether
        /// a link can be added.
        /// </summary>
        bool listOne;
        /// <summary>
        /// True while exactly one database column is selected.
        /// </summary>
        bool listTwo;
        /// <summary>
        /// When true, SeparatorComboBox_SelectedIndexChanged ignores index changes, so setting the
        /// index in code does not reparse a file.
        /// </summary>
        bool loading = true;
        /// <summary>
        /// Set once ModifyDataTableforSave has renamed the columns, so a second Import on the
        /// remaining failed rows does not rename them again; ResetForm clears it.
        /// </summary>
        bool alreadyModifiedTable;
        /// <summary>
        /// Character used to split each text line; separators[0] here means no usable separator was
        /// found.
        /// </summary>
        char selectedSeparator = ',';
        /// <summary>
        /// Indexes 1 to 5 line up with the separator combo box items after "- Auto -"; index 0,
        /// '+', is the failure marker for automatic detection and is also the character joining the
        /// two names of a link.
        /// </summary>
        char[] separators = {'+', ',',';', ':', '|', '\t'};
        /// <summary>
        /// Text collected during one Save, shown in a LogForm at its end and then emptied.
        /// </summary>
        string log = "";
        /// <summary>
        /// Builds the controls, sets the separator to automatic and lists the Pledges columns
        /// before any file is chosen.
        /// </summary>
        public ImportPledgesForm()
        {
            loading = true;
            InitializeComponent();
            InitializeElements();
            SeparatorComboBox.SelectedIndex = 0;
            SetUpDatabaseListView();
            loading = false;
        }
        /// <summary>
        /// Returns the mapping controls to their empty state: it disables the action buttons, hides
        /// the preview and empties all three lists. Because the database list is emptied too, it
        /// stays empty until SetUpDatabaseListView refills it, as ReloadFile does.
        /// </summary>
        private void InitializeElements()
        {
            loading = true;
            AddLinkButton.Enabled = false;
            ImportButton.Enabled = false;
            RemoveLinkButton.Enabled = false;
            PreviewDataGrid.Visible = false;
            DetailsLabel.Text = "";
            FileListView.Items.Clear();
            DatabaseListView.Items.Clear();
            RelationshipListView.Items.Clear();
            FirstRowCheckBox.Enabled = true;
            SeparatorComboBox.Enabled = true;
            loading = false;
        }
        /// <summary>
        /// Shows the given text in a new LogForm opened through General.OpenFreeWindow; Save uses
        /// it for its run log.
        /// </summary>
        private void Log(string strin)
        {
            LogForm log = new LogForm(strin);
            Fundraising.General.OpenFreeWindow(log);
        }
        // Common Methods 
        private DataTable ParseFile(string fileName)
        {
            // Returns the preview table for the file, or null when the file does not exist or
            // cannot be parsed. The extension check ignores case, so ".XML" also takes the XML
            // path; any other extension, including .csv and .txt, is read as delimited text.
            file = new System.IO.FileInfo(fileName);
            if (file.Exists == false)
            {   
                return null;
            }
            // The header option applies only to text files, so it is hidden for XML.
            if (file.Extension.ToLower(CultureInfo.CurrentCulture) != ".xml")
            {
                FirstRowCheckBox.Visible = true;
                return CreateTable(ParseTextFile());
            }
            else
            {
                FirstRowCheckBox.Visible = false;
                return ParseXmlFile();
            }
        }
        /// <summary>
        /// Reads the file into a DataSet and returns its table only when the XML produced exactly
        /// one table. Any other table count returns null without a message, while malformed XML
        /// sets a message and returns null.
        /// </summary>
        private DataTable ParseXmlFile()
        {
            System.Data.DataSet xmlDataSet = new System.Data.DataSet();
            xmlDataSet.Locale = CultureInfo.CurrentCulture;
            foreach (DataTable t in xmlDataSet.Tables)
            {
                t.BeginLoadData();
            }
            try
            {
                System.Xml.XmlReaderSettings settings = new System.Xml.XmlReaderSettings();
                // With DTD processing prohibited and no resolver, a file containing a DOCTYPE
                // raises XmlException and is reported like a corrupt file, and no external
                // resources are fetched while reading.
                settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit;
                settings.XmlResolver = null;
                using (System.Xml.XmlReader reader = System.Xml.XmlReader.Create(file.FullName, settings))
                {
                    xmlDataSet.ReadXml(reader);
                }
            }
            catch (System.Xml.XmlException)
            {
                DetailsLabel.Text = "File error! Xml file empty, not recognized or corrupted!";
                return null;
            }
            foreach (DataTable t in xmlDataSet.Tables)
            {
                t.EndLoadData();
            }
            if (xmlDataSet.Tables.Count == 1)
            {
                return xmlDataSet.Tables[0];
            }
            else
            {
                return null;
            }
        }
        /// <summary>
        /// Opens the reader, picks the separator from the first line and returns one column per
        /// field of that line, or null on failure. With the header option set, the fields become
        /// the column names; otherwise the columns are named Column_0, Column_1 and so on. Example:
        /// the first line "DonorID;Value;Date" with ";" selected gives three columns named after
        /// those fields.
        /// </summary>
        private DataColumn[] ParseTextFile()
        {
            try
            {
                string s;
                streamReader = file.OpenText();
                s = streamReader.ReadLine();
                // Index 0 is "- Auto -", so the separator is detected from the first line; a
                // manual choice maps straight to the same index in separators.
                if(SeparatorComboBox.SelectedIndex == 0)
                {
                    selectedSeparator = DetectSeparator(s);
                    if(selectedSeparator == separators[0])
                    {
                        DetailsLabel.Text = "File could not be read. Check file format and try again!";
                        return null;
                    }
                }
                else
                {
                    selectedSeparator = separators[SeparatorComboBox.SelectedIndex];
                }
                // The first line alone fixes the column count; CreateTable splits the later lines
                // the same way.
                string[] seps = s.Split(selectedSeparator);
                int i = 0;
                dataColumnsArray = new System.Data.DataColumn[seps.Length];
                if (FirstRowCheckBox.Checked == true)
                {
                    foreach (string sep in seps)
                    {
                        dataColumnsArray[i] = new System.Data.DataColumn((sep));
                        i++;
                    }
                }
                else
                {
                    foreach (string sep in seps)
                    {
                        dataColumnsArray[i] = new System.Data.DataColumn(("Column_" + Convert.ToString(i, CultureInfo.CurrentCulture)));
                        i++;
                    }
                }
                // Reopening rewinds to the start, so CreateTable reads the first line again and
                // can skip it as a header or keep it as data.
                streamReader.Close();
                streamReader = file.OpenText();
                return dataColumnsArray;
            }
            catch (System.ArgumentException)
            {
                DetailsLabel.Text = "File could not be opened!";
                return null;
            }
        }
        /// <summary>
        /// Tries each candidate in array order and returns the first that splits the line into at
        /// least three parts, meaning it occurs at least twice. Example: "a,b,c;d;e" splits into
        /// three parts on ',' before ';' is tried, so ',' wins; "a;b" gives at most two parts for
        /// every candidate, so detection fails. Because '+' is tried first, a line with two '+'
        /// characters also yields the failure marker. A null line, as from an empty file, fails as
        /// well, and the combo box is set back to "- Auto -".
        /// </summary>
        private char DetectSeparator(string line)
        {
            if(line != null)
            {
                foreach (char c in separators)
                {
                    string[] test = line.Split(c);
                    if (test.Length > 2)
                    {
                        selectedSeparator = c;
                        return c;
                    }
                }
            }
            SeparatorComboBox.SelectedIndex = 0;
            return separators[0];
        }
        /// <summary>
        /// Builds the preview table from the open reader, skipping the header line when the header
        /// option is set; every data row is loaded, as Save imports this same table.
        /// </summary>
        private DataTable CreateTable(DataColumn[] dataColumnsArray)
        {
            // A table is refused when the separator is still the failure marker. Each failure path
            // here writes its own message to DetailsLabel, replacing any message set earlier.
            if (file != null && file.Exists == true && dataColumnsArray != null && selectedSeparator != separators[0])
            {
                DataTable newTable = new DataTable();
                newTable.Locale = CultureInfo.CurrentCulture;
                newTable.Columns.AddRange(dataColumnsArray);
                if(!streamReader.EndOfStream && FirstRowCheckBox.Checked == true)
                {
                    //Bypass added column names from original file
                    streamReader.ReadLine();
                }
                Cursor.Current = Cursors.WaitCursor;
                {
                    try
                    {
                        // Each line becomes one row. DataRowCollection.Add throws
                        // ArgumentException when a line has more fields than there are columns,
                        // which rejects the whole table; a shorter line leaves its trailing
                        // columns as DBNull. Example: the header "DonorID,Value" followed by the
                        // line "5,10,x" rejects the file.
                        while (streamReader.EndOfStream == false)
                        {
                            string temp3 = streamReader.ReadLine();
                            string[] rowValues = temp3.Split(selectedSeparator);
                            newTable.Rows.Add(rowValues);
                        }
                    }
                    catch (System.ArgumentException)
                    {
                        DetailsLabel.Text = "Table could not be created. Wrong file type or parse error...";
                        Cursor.Current = Cursors.Default;
                        return null;
                    }
                    // The reader is rewound once the whole file was read.
                    if (streamReader.EndOfStream == true)
                    {
                        streamReader.Close();
                        streamReader = file.OpenText();
                    }
                }
                Cursor.Current = Cursors.Default;
                return newTable;
            }
            else
            {
                DetailsLabel.Text = "File could not be processed! Please correct options and try again!";
                return null;
            }
        }
        /// <summary>
        /// Lists the table's columns by caption and also uses the caption as the item key, which
        /// AddLinkButton_Click and ModifyDataTableforSave look up by name.
        /// </summary>
        private void SetUpFileListView()
        {
            FileListView.BeginUpdate();
            FileListView.Items.Clear();
            if (dataTable != null)
            {
                foreach (System.Data.DataColumn dcolumn in dataTable.Columns)
                {
                    ListViewItem temp = new ListViewItem(dcolumn.Caption);
                    temp.Name = dcolumn.Caption;
                    FileListView.Items.Add(temp);
                }
            }
            FileListView.EndUpdate();
        }
        /// <summary>
        /// Fills the database list from the Pledges column names in information_schema; every
        /// returned row is listed.
        /// </summary>
        private void SetUpDatabaseListView()
        {
            DatabaseListView.Items.Clear();
            DatabaseListView.BeginUpdate();
            string columnsQuery = "select [Column_Name], [data_type] from information_schema.columns where [Table_name]='Pledges'";
            System.Data.DataSet PledgesStructure = new System.Data.DataSet();
            PledgesStructure.Locale = CultureInfo.CurrentCulture;
            PledgesStructure = Fundraising.DataLayer.Database.QueryDatabase(columnsQuery, "PledgesStructure");
            if (PledgesStructure.Tables["PledgesStructure"].Rows.Count > 0)
            {
                for (int i = 0; i < PledgesStructure.Tables["PledgesStructure"].Rows.Count; i++)
                {
                    string temp = Convert.ToString(PledgesStructure.Tables["PledgesStructure"].Rows[i].ItemArray[0], CultureInfo.CurrentCulture);
                    ListViewItem temp2 = new ListViewItem(temp);
                    // The column name is also the item key, so AddLinkButton_Click can find the
                    // item and remove it once the column is linked.
                    temp2.Name = temp;
                    DatabaseListView.Items.Add(temp2);
                }
            }
            DatabaseListView.EndUpdate();
        }
        /// <summary>
        /// Rebuilds the form for the current dialog file: it resets the controls, relists the
        /// database columns and reparses the file. Any links made so far are lost, because
        /// InitializeElements empties the relationship list. On a parse failure the grid stays
        /// hidden and the file list empty, and any reason the parser gave is left in DetailsLabel.
        /// </summary>
        private void ReloadFile()
        {
            InitializeElements();
            SetUpDatabaseListView();
            if (openFileDialog.FileName != null)
            {
                dataTable = ParseFile(openFileDialog.FileName);
                if (dataTable != null)
                {
                    PreviewDataGrid.Visible = true;
                    bindingSource.DataSource = dataTable;
                    PreviewDataGrid.DataSource = bindingSource;
                    SetUpFileListView();
                }
            }
        }
        /// <summary>
        /// Undoes one link. The text "fileColumn+databaseColumn" is split on '+', the first name
        /// goes back to the file list and the second to the database list, and then the link is
        /// removed. Example: "Amount+Value" puts Amount back among the file columns and Value among
        /// the database columns, appended at the end of each list.
        /// </summary>
        private void ResetLink(ListViewItem linkListViewItem)
        {
            string tmp = linkListViewItem.Text;
            string[] temp2 = tmp.Split('+');
            ListViewItem temp = new ListViewItem(temp2[0]);
            temp.Name = temp2[0];
            FileListView.Items.Add(temp);
            temp = new ListViewItem(temp2[1]);
            temp.Name = temp2[1];
            DatabaseListView.Items.Add(temp);
            RelationshipListView.Items.Remove(linkListViewItem);
        }
        /// <summary>
        /// Drops the loaded table, clears the renaming flag, and disables the action buttons and
        /// the header and separator options; onOff shows or hides the grid and enables or disables
        /// the three lists. openFileDialog_FileOk passes true before reparsing, and
        /// InitializeElements then re-enables the options; Save passes false once every row was
        /// added, leaving the form idle until another file is opened.
        /// </summary>
        private void ResetForm(bool onOff)
        {
            alreadyModifiedTable = false;
            dataTable = null;
            PreviewDataGrid.Visible = onOff;
            ImportButton.Enabled = false;
            RemoveLinkButton.Enabled = false;
            AddLinkButton.Enabled = false;
            FileListView.Enabled = onOff;
            DatabaseListView.Enabled = onOff;
            RelationshipListView.Enabled = onOff;
            FirstRowCheckBox.Enabled = false;
            SeparatorComboBox.Enabled = false;
        }
        // User interface Methods 
        private void OpenFileButton_Click(object sender, System.EventArgs e)
        {
            // The dialog's FileOk handler does the loading, so a cancelled dialog changes nothing.
            openFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
            openFileDialog.ShowDialog();
        }
        /// <summary>
        /// Needs a selected file column and a selected database column; RelationshipColumnTextBox
        /// already holds their pair, built by the selection handlers. Both columns are then removed
        /// from their lists by key, so each column can sit in at most one link until that link is
        /// removed.
        /// </summary>
        private void AddLinkButton_Click(object sender, System.EventArgs e)
        {
            if (FileColumnTextBox.Text.Length > 0 && DatabaseColumnTextBox.Text.Length > 0)
            {
                ListViewItem temp;
                temp = new ListViewItem(RelationshipColumnTextBox.Text);
                temp.Name = RelationshipColumnTextBox.Text;
                RelationshipListView.Items.Add(temp);
                RelationshipColumnTextBox.Text = "";
                foreach (ListViewItem item in FileListView.Items.Find(FileColumnTextBox.Text, false))
                {
                    FileListView.Items.Remove(item);
                }
                foreach (ListViewItem item in DatabaseListView.Items.Find(DatabaseColumnTextBox.Text, false))
                {
                    DatabaseListView.Items.Remove(item);
                }
                FileColumnTextBox.Text = "";
                DatabaseColumnTextBox.Text = "";
            }
        }
        private void ExitButton_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// The list selection handlers enable Import once both column lists have a selection, and
        /// it is disabled again when the relationship list loses its selection.
        /// </summary>
        private void ImportButton_Click(object sender, System.EventArgs e)
        {
            DetailsLabel.Text = "";
            Save();
        }
        private void ImportAndCloseButton_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// Records in listOne whether exactly one file column is selected. When a database column
        /// is selected too, it enables Import, Add Link and Remove Link and composes the pair
        /// "fileColumn+databaseColumn". When the selection is lost, the column and pair text are
        /// cleared and Add Link is disabled.
        /// </summary>
        private void FileListView_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (FileListView.SelectedItems.Count == 1)
            {
                FileColumnTextBox.Text = FileListView.SelectedItems[0].Text;
                listOne = true;
            }
            else
            {
                FileColumnTextBox.Text = "";
                RelationshipColumnTextBox.Text = "";
                listOne = false;
            }
            if (listOne == true && listTwo == true)
            {
                ImportButton.Enabled = true;
                AddLinkButton.Enabled = true;
                RemoveLinkButton.Enabled = true;
                RelationshipColumnTextBox.Text = FileColumnTextBox.Text + "+" + DatabaseColumnTextBox.Text;
            }
            else
            {
                AddLinkButton.Enabled = false;
                RemoveLinkButton.Enabled = false;
            }
        }
        /// <summary>
        /// Same rule for the database side, tracked in listTwo; this handler and the file list
        /// handler both rebuild the pair text.
        /// </summary>
        private void DatabaseListView_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (DatabaseListView.SelectedItems.Count == 1)
            {
                DatabaseColumnTextBox.Text = DatabaseListView.SelectedItems[0].Text;
                listTwo = true;
            }
            else
            {
                DatabaseColumnTextBox.Text = "";
                RelationshipColumnTextBox.Text = "";
                listTwo = false;
            }
            if (listOne == true && listTwo == true)
            {
                ImportButton.Enabled = true;
                AddLinkButton.Enabled = true;
                RemoveLinkButton.Enabled = true;
                RelationshipColumnTextBox.Text = FileColumnTextBox.Text + "+" + DatabaseColumnTextBox.Text;
            }
            else
            {
                AddLinkButton.Enabled = false;
                RemoveLinkButton.Enabled = false;
            }
        }
        /// <summary>
        /// Also wired to Remove Link's Click, so both a double-click and the button undo the
        /// selected link through ResetLink.
        /// </summary>
        private void RelationshipListView_DoubleClick(object sender, System.EventArgs e)
        {
            if (RelationshipListView.SelectedItems.Count == 1)
            {
                ResetLink(RelationshipListView.SelectedItems[0]);
            }
        }
        /// <summary>
        /// Import is disabled whenever no link is selected. Only the two column list handlers
        /// re-enable it, so the user must select a column in each list again.
        /// </summary>
        private void RelationshipListView_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (RelationshipListView.SelectedItems.Count == 1)
            {
                RemoveLinkButton.Enabled = true;
            }
            else
            {
                ImportButton.Enabled = false;
                RemoveLinkButton.Enabled = false;
            }
        }
        /// <summary>
        /// Runs after the user accepts a file: it shows the path, drops the previous table and the
        /// renaming flag, and then parses the new file.
        /// </summary>
        private void openFileDialog_FileOk(object sender, System.ComponentModel.CancelEventArgs e)
        {
            FileTextBox.Text = openFileDialog.FileName;
            ResetForm(true);
            ReloadFile();
        }
        /// <summary>
        /// Index 0 maps to the '+' marker, but ParseTextFile checks the combo index rather than
        /// this value and then detects the separator itself. Reparsing clears all links.
        /// </summary>
        private void SeparatorComboBox_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            if (loading == false)
            {
                selectedSeparator = separators[SeparatorComboBox.SelectedIndex];
                if (openFileDialog.FileName.Length > 0)
                {
                    ReloadFile();
                }
            }
        }

        /// <summary>
        /// Reparses the current file, clearing links, so the columns switch between header field
        /// names and the Column_0, Column_1 names.
        /// </summary>
        private void FirstRowCheckBox_CheckedChanged(object sender, System.EventArgs e)
        {
            if (openFileDialog.FileName.Length > 0)
            {
                ReloadFile();
            }
       }
        // Validation and Database methods 
        private bool ValidateRelationships()
        {
            // Checks the link texts by substring, so a name on either side of the '+' counts; for
            // example both "ID+DonorID" and "DonorID+PledgeNote" count as a DonorID link. Only a
            // missing DonorID blocks the import; its message is written last and replaces the
            // warning about the other identifiers.
            bool donorValid = false;
            bool currencyValid = false;
            bool campaignValid = false;
            bool organizationValid = false;
            foreach(ListViewItem item in RelationshipListView.Items)
            {
                if(item.Text.Contains("DonorID"))
                {
                    donorValid = true;
                }
                if(item.Text.Contains("CurrencyID"))
                {
                    currencyValid = true;
                }
                if(item.Text.Contains("CampaignID"))
                {
                    campaignValid = true;
                }
                if(item.Text.Contains("OrganisationID"))
                {
                    organizationValid = true;
                }
            }
            if (currencyValid == false || campaignValid == false || organizationValid == false)
            {
                DetailsLabel.Text = "Some identifiers will default to 0";
            }
            if (donorValid == false)
            {
                DetailsLabel.Text = " Please include a DonorID column in the import list!";
            }
            return donorValid;
        }
        /// <summary>
        /// Renames each linked file column to its database column name so Save can read values by
        /// database name, then drops every file column left unlinked. It reads the link keys in
        /// item.Name rather than the displayed text, and moving a clashing column aside changes
        /// only the key.
        /// </summary>
        private void ModifyDataTableforSave()
        {
            if (alreadyModifiedTable == false)
            {
                foreach (ListViewItem item in RelationshipListView.Items)
                {
                    string[] temp2 = item.Name.Split('+');
                    // A clash means the target name is already a column of the table. If another
                    // link starts from that column, the column is moved aside to its name plus
                    // "_File" and that link's key is updated, so its own turn renames the moved
                    // column; otherwise the clashing column is unlinked and is removed. Example:
                    // the links "Amount+Value" and "Value+PledgeNote" turn Value into Value_File,
                    // then Amount into Value, then Value_File into PledgeNote.
                    if (temp2[0] != temp2[1] && dataTable.Columns.Contains(temp2[1]) == true)
                    {
                        bool changeBackMade = false;
                        foreach (ListViewItem item2 in RelationshipListView.Items)
                        {
                            string[] temp4 = item2.Name.Split('+');
                            if (temp4[0] == temp2[1])
                            {
                                temp4[0] += "_File";
                                item2.Name = temp4[0] + "+" + temp4[1];
                                dataTable.Columns[temp2[1]].ColumnName += "_File";
                                changeBackMade = true;
                                break;
                            }
                        }
                        if (changeBackMade == false)
                        {
                            dataTable.Columns.Remove(temp2[1]);
                            FileListView.Items.RemoveByKey(temp2[1]);
                            dataTable.Columns[temp2[0]].ColumnName = temp2[1];
                        }
                        else
                        {
                            dataTable.Columns[temp2[0]].ColumnName = temp2[1];
                        }
                    }
                    else
                    {
                        // Equal names or no clash: a plain rename, which leaves the column
                        // unchanged when both names are equal.
                        dataTable.Columns[temp2[0]].ColumnName = temp2[1];
                    }
                }
                // Columns still listed in the file list were never linked, so they are removed and
                // Save sees only mapped columns.
                foreach (ListViewItem item in FileListView.Items)
                {
                    if (dataTable.Columns.Contains(item.Text) == true)
                    {
                        dataTable.Columns.Remove(item.Text);
                    }
                }
                // This flag keeps a retry of the remaining rows from renaming columns that were
                // already renamed; ResetForm clears it.
                alreadyModifiedTable = true;
            }
        }
        /// <summary>
        /// Accepts "true" or "false" in any letter case, or any integer, where 0 means false and
        /// any other value means true. Anything else, such as "yes" or an empty cell, returns false
        /// and sets returnVariable to false, and the caller then applies its own default. Example:
        /// "2" gives true and "0" gives false.
        /// </summary>
        private bool ParseBool(object value, out bool returnVariable)
        {
            bool temp = false;
            int temp2 = 0;
            if (bool.TryParse(value.ToString(), out temp) == true)
            {
                returnVariable = temp;
                return true;
            }
            else
            {
                if (Int32.TryParse(value.ToString(), out temp2) == true)
                {
                    try{
                        returnVariable = Convert.ToBoolean(temp2, System.Globalization.CultureInfo.CurrentCulture);
                        return true;
                    }
                    catch(System.InvalidCastException)
                    {
                        returnVariable = false;
                        return false;
                    }
                    
                }
                else
                {
                    returnVariable = false;
                    return false;
                }
            }
        }
        /// <summary>
        /// Imports each row as a new Pledge. A row is removed from the table when Add succeeds and
        /// kept when it fails, so the index advances only on failure. Example: with rows A, B and C
        /// where B cannot be converted, A is added and removed, B fails and i becomes 1, C is added
        /// and removed, leaving only B, with 2 added and 1 failed out of 3.
        /// </summary>
        private void Save()
        {
            int passed = 0;
            int all = 0;
            int failed = 0;
            // Without a DonorID link nothing is saved or logged, and DetailsLabel says why.
            if (ValidateRelationships() == true)
            {
                if (dataTable != null)
                {
                    // This must run before the loop, because every lookup below uses database
                    // column names.
                    ModifyDataTableforSave();
                    log += "[" + System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "] Save operation begun.";
                    for(int i=0; i< dataTable.Rows.Count; )
                    {
                        Fundraising.BusinessLayer.Pledge pledge = new Fundraising.BusinessLayer.Pledge();
                        try
                        {
                            if (dataTable.Columns.Contains("AddDate"))
                                pledge.AddDate = Convert.ToDateTime(dataTable.Rows[i]["AddDate"], CultureInfo.CurrentCulture);
                            else
                                pledge.AddDate = System.DateTime.Now;
                            pledge.AddDate = System.DateTime.Now;
                            pledge.AddUserId = General.user.UserId;
                            if (dataTable.Columns.Contains("AutoGeneratePayment"))
                            {
                                bool returned;
                                if (ParseBool(dataTable.Rows[i]["AutoGeneratePayment"], out returned))
                                {
                                    pledge.AutoGeneratePayment = returned;
                                }
                                else
                                {
                                    pledge.AutoGeneratePayment = false;
                                }
                            }
                            else
                                pledge.AutoGeneratePayment = false;
                            if (dataTable.Columns.Contains("Active"))
                            {
                                bool returned;
                                if (ParseBool(dataTable.Rows[i]["Active"], out returned))
                                {
                                    pledge.Active = returned;
                                }
                                else
                                {
                                    pledge.Active = true;
                                }
                            }
                            else
                                pledge.Active = true;
                            // Each identifier column that is present must hold a whole number of
                            // at least 1, or the row fails with a FormatException. An absent
                            // column defaults to 1, except DonorID, which defaults to 0.
                            // Convert.ToInt32 throws FormatException on an empty string and
                            // InvalidCastException on a DBNull cell, and either one fails only
                            // that row.
                            if (dataTable.Columns.Contains("CampaignID") == true)
                            {
                                pledge.CampaignId = Convert.ToInt32(dataTable.Rows[i]["CampaignID"], CultureInfo.CurrentCulture);
                                if (pledge.CampaignId < 1) throw new System.FormatException("CampaignID must be > 0");
                            }
                            else
                                pledge.CampaignId = 1;
                            if (dataTable.Columns.Contains("CurrencyID") == true)
                            {
                                pledge.CurrencyId = Convert.ToInt32(dataTable.Rows[i]["CurrencyID"], CultureInfo.CurrentCulture);
                                if (pledge.CurrencyId < 1) throw new System.FormatException("CurrencyID must be > 0");
                            }
                            else
                                pledge.CurrencyId = 1;
                            if (dataTable.Columns.Contains("OrganizationID") == true)
                            {
                                pledge.OrganizationId = Convert.ToInt32(dataTable.Rows[i]["OrganizationID"], CultureInfo.CurrentCulture);
                                if (pledge.OrganizationId < 1) throw new System.FormatException("OrganizationID must be > 0");
                            }
                            else
                                pledge.OrganizationId = 1;
                            if (dataTable.Columns.Contains("Date"))
                                pledge.Date = Convert.ToDateTime(dataTable.Rows[i]["Date"], CultureInfo.CurrentCulture);
                            else
                                pledge.Date = System.DateTime.Now;
                            if (dataTable.Columns.Contains("DonorID") == true)
                            {
                                pledge.DonorId = Convert.ToInt32(dataTable.Rows[i]["DonorID"], CultureInfo.CurrentCulture);
                                if (pledge.DonorId < 1) throw new System.FormatException("DonorID must be > 0");
                            }
                            else
                                pledge.DonorId = 0;
                            if (dataTable.Columns.Contains("JournalID") == true)
                                pledge.JournalId = Convert.ToInt32(dataTable.Rows[i]["JournalID"], CultureInfo.CurrentCulture);
                            else
                                pledge.JournalId = 0;
                            pledge.ModifyUserId = General.user.UserId;
                            pledge.ModifyDate = System.DateTime.Now;
                            // Defaults when the column is missing: 3 overdue days here and 2
                            // reminder days below.
                            if (dataTable.Columns.Contains("OverdueDays") == true)
                                pledge.OverdueDays = Convert.ToInt32(dataTable.Rows[i]["OverdueDays"], CultureInfo.CurrentCulture);
                            else
                                pledge.OverdueDays = 3;
                            if (dataTable.Columns.Contains("OverdueSend"))
                            {
                                bool returned;
                                if (ParseBool(dataTable.Rows[i]["OverdueSend"], out returned))
                                {
                                    pledge.OverdueSend = returned;
                                }
                                else
                                {
                                    pledge.OverdueSend = false;
                                }
                            }
                            else
                                pledge.OverdueSend = false;
                            
                            pledge.PledgeId = 0;
                            if (dataTable.Columns.Contains("PledgeNote"))
                                pledge.PledgeNote = dataTable.Rows[i]["PledgeNote"].ToString();
                            else
                                pledge.PledgeNote = "";
                            if (dataTable.Columns.Contains("PledgeRecurringID") == true)
                                pledge.PledgeRecurringId = Convert.ToInt32(dataTable.Rows[i]["PledgeRecurringID"], CultureInfo.CurrentCulture);
                            else
                                pledge.PledgeRecurringId = 0;
                            if (dataTable.Columns.Contains("ReminderDays") == true)
                                pledge.ReminderDays = Convert.ToInt32(dataTable.Rows[i]["ReminderDays"], CultureInfo.CurrentCulture);
                            else
                                pledge.ReminderDays = 2;
                            if (dataTable.Columns.Contains("ReminderSend"))
                            {
                                bool returned;
                                if (ParseBool(dataTable.Rows[i]["ReminderSend"], out returned))
                                {
                                    pledge.ReminderSend = returned;
                                }
                                else
                                {
                                    pledge.ReminderSend = false;
                                }
                            }
                            else
                                pledge.ReminderSend = false;
                            if (dataTable.Columns.Contains("SolicitorID") == true)
                            {
                                pledge.SolicitorId = Convert.ToInt32(dataTable.Rows[i]["SolicitorID"], CultureInfo.CurrentCulture);
                                if (pledge.SolicitorId < 1) throw new System.FormatException("SolicitorID must be > 0");
                            }
                            else
                                pledge.SolicitorId = 1;
                            // Decimal and date values are read with the current culture, so the
                            // file's number and date formats must match it.
                            if (dataTable.Columns.Contains("Value") == true)
                                pledge.Value = Convert.ToDecimal(dataTable.Rows[i]["Value"], CultureInfo.CurrentCulture);
                            else
                                pledge.Value = 0;
                        }
                        catch (System.Exception fe) when (fe is System.FormatException || fe is System.InvalidCastException || fe is System.OverflowException)
                        {
                            // Only conversion errors are caught for each row; any other exception
                            // propagates out of Save. A failed row stays in the table, and its
                            // message is appended to the log.
                            all++;
                            failed++;
                            DetailsLabel.Text = "One or more items not saved! Please correct options and retry!";
                            i++;
                            log += "\r\n >>>> Item could not be saved,  error message follows: \r\n" + fe.Message + "\r\n\r\n";
                            continue;
                        }
                        // A false result from Add counts as a failure and keeps the row, but
                        // unlike a conversion error it adds no log entry.
                        if (pledge.Add() == true)
                        {
                            dataTable.Rows.RemoveAt(i);
                            passed++;
                        }
                        else
                        {
                            failed++;
                            i++;
                        }
                        all++;
                    }
                    DetailsLabel.Text = "Save Complete! " + passed + " were added, and " + failed + " failed out of " + all + " items.";
                    log += "\r\n********* " + DetailsLabel.Text + "\r\n";
                    // Rows that were not saved stay bound to the grid with the mapping controls
                    // disabled, since their columns now carry database names. Import is not
                    // disabled here, so the remaining rows can be retried without remapping.
                    if (dataTable.Rows.Count > 0)
                    {
                        bindingSource.DataSource = dataTable;
                        PreviewDataGrid.DataSource = bindingSource;
                        AddLinkButton.Enabled = false;
                        RemoveLinkButton.Enabled = false;
                        FileListView.Enabled = false;
                        DatabaseListView.Enabled = false;
                        RelationshipListView.Enabled = false;
                        FirstRowCheckBox.Enabled = false;
                        SeparatorComboBox.Enabled = false;
                    }
                    else
                    {
                        // Every row was saved, so the table is dropped and the grid hidden.
                        ResetForm(false);
                    }
                    log += "\r\n[" + System.DateTime.Now.ToString(CultureInfo.CurrentCulture) + "] Save operation ended.";
                    // The whole run log is shown in a new window and then cleared for the next
                    // Save.
                    Log(log);
                    log = "";
                }
            }
        }
    }
}
