/*
 * Lets a user load a delimited text file or an XML file of payments, map its columns onto the
 * columns of the database Payments table, and insert each row as a Payment. Picking a file runs
 * openFileDialog_FileOk, which resets the form and calls ReloadFile. ReloadFile parses the file
 * into the shared dataTable, binds it to the preview grid and fills the file and database column
 * lists. The user pairs one column from each list into links written as "file+database". Import
 * runs Save, which requires a DonorID link, renames and prunes the dataTable columns once through
 * ModifyDataTableforSave, then converts and adds rows one by one, keeping failed rows for another
 * attempt.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using System.Xml;
using Fundraising.BusinessLayer;
using Fundraising.DataLayer;
using ImbaControls;

namespace Fundraising
{
	public class ImportPaymentsForm : Form
	{
		/// <summary>
		/// Set by ParseFile and read by both parsers and CreateTable; null until the first file is
		/// chosen.
		/// </summary>
		private FileInfo file;
		/// <summary>
		/// Shared by ParseTextFile and CreateTable. Each of them closes and reopens it after
		/// reading, so the next reader starts again at the first line.
		/// </summary>
		private StreamReader streamReader;
		private DataColumn[] dataColumnsArray;
		/// <summary>
		/// Rows parsed from the current file. Save renames its columns to database names and
		/// removes each row once it is added, so after a partial save it holds only the rows that
		/// failed.
		/// </summary>
		private DataTable dataTable;
		/// <summary>
		/// While true, SeparatorComboBox_SelectedIndexChanged ignores index changes.
		/// </summary>
		private bool loading = true;
		/// <summary>
		/// Set by the two list selection handlers; a link can be composed only while both are true.
		/// </summary>
		private bool fileColumnSelected;
		private bool databaseColumnSelected;
		/// <summary>
		/// Makes ModifyDataTableforSave run once per loaded table, so a retry after a partial save
		/// does not rename columns a second time. ResetForm clears it.
		/// </summary>
		private bool alreadyModifiedTable;
		/// <summary>
		/// '+' marks that no usable separator was found; ParseTextFile and CreateTable refuse to
		/// parse with it.
		/// </summary>
		private char selectedSeparator = ',';
		/// <summary>
		/// Index-aligned with the SeparatorComboBox items: index 0 ("- Auto -") maps to '+', index
		/// 1 to ',', and index 5 ("TAB") to the tab character.
		/// </summary>
		private char[] separators = { '+', ',', ';', ':', '|', '\t' };
		/// <summary>
		/// Text collected during one Save, shown in a LogForm at the end and then emptied.
		/// </summary>
		private string log = "";

		private IContainer components;
		private Panel panel1;
		internal kPanel kPanel1;
		private FlowLayoutPanel flowLayoutPanel1;
		private kButton ImportButton;
		private PictureBox pictureBox7;
		private PictureBox pictureBox8;
		private Panel panel7;
		private PictureBox pbTopLine;
		private Panel panel4;
		internal Label DetailsLabel;
		internal Label StatusLabel;
		internal Label label8;
		internal Label label25;
		private Panel panel2;
		private SplitContainer splitContainer1;
		private PictureBox pictureBox1;
		internal Label label1;
		private PictureBox pictureBox3;
		internal Label label2;
		private OpenFileDialog openFileDialog;
		private TextBox FileTextBox;
		internal Label label3;
		private ComboBox SeparatorComboBox;
		internal Label label4;
		private CheckBox StrongValidationCheckBox;
		private CheckBox FirstRowCheckBox;
		private PictureBox pictureBox2;
		internal Label label5;
		private DataGridView PreviewDataGrid;
		private TextBox FileColumnTextBox;
		private ListView RelationshipListView;
		private ColumnHeader columnHeader3;
		private ListView DatabaseListView;
		private ColumnHeader columnHeader2;
		private ListView FileListView;
		private ColumnHeader columnHeader1;
		private TextBox RelationshipColumnTextBox;
		private TextBox DatabaseColumnTextBox;
		private Label label6;
		private kButton AddLinkButton;
		private Label label9;
		private Label label7;
		private BindingSource bindingSource;
		private ToolTip toolTip1;
		private kButton RemoveLinkButton;
		private Label DataGridLabel;
		private kButton OpenFileButton;

		public ImportPaymentsForm()
		{
			loading = true;
			InitializeComponent();
			InitializeElements();
			// InitializeElements has already set loading back to false, so this assignment does
			// run the change handler. The handler stores '+' and skips reloading because the
			// dialog has no file name yet.
			SeparatorComboBox.SelectedIndex = 0;
			SetUpDatabaseListView();
			loading = false;
		}

		#region Initialization / Form Building
		/// <summary>
		/// Returns the lists, buttons and labels to their empty state. It does not touch dataTable,
		/// and it re-enables the two option controls that ResetForm disables.
		/// </summary>
		private void InitializeElements()
		{
			loading = true;
			AddLinkButton.Enabled = false;
			ImportButton.Enabled = false;
			RemoveLinkButton.Enabled = false;
			PreviewDataGrid.Visible = false;
			StatusLabel.Text = "Ready";
			DetailsLabel.Text = "";
			FileListView.Items.Clear();
			DatabaseListView.Items.Clear();
			RelationshipListView.Items.Clear();
			FirstRowCheckBox.Enabled = true;
			SeparatorComboBox.Enabled = true;
			loading = false;
		}

		/// <summary>
		/// Shows the given text in a new LogForm through General.OpenFreeWindow; Save uses it for
		/// its import log.
		/// </summary>
		private void Log(string strin)
		{
			LogForm newForm = new LogForm(strin);
			General.OpenFreeWindow(newForm);
		}

		// Gets the actual file
		private DataTable ParseFile(string fileName)
		{
			file = new FileInfo(fileName);
			if (!file.Exists)
				return null;
			// The extension test ignores case, so ".XML" also goes to the XML parser. Any other
			// extension is read as delimited text. Only then is the header-row option shown,
			// because XML supplies its own column names.
			if (file.Extension.ToLower(CultureInfo.CurrentCulture) != ".xml")
			{
				// e.g. .txt, .csv
				FirstRowCheckBox.Visible = true;
				// ParseTextFile builds the columns and CreateTable reads the rows; a null from
				// either ends in a null table.
				return CreateTable(ParseTextFile());
			}
			FirstRowCheckBox.Visible = false;
			return ParseXmlFile();
		}

		// Returns the Xml table if there's only one table in the file
		private DataTable ParseXmlFile()
		{
			var dataSet = new DataSet();
			dataSet.Locale = CultureInfo.CurrentCulture;
			foreach (DataTable table in dataSet.Tables)
				table.BeginLoadData();
			try
			{
				// DTD processing is prohibited and no resolver is set, so a document with a DTD
				// raises XmlException and lands in the catch below like any malformed file.
				using (XmlReader reader = XmlReader.Create(file.FullName, new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null }))
					dataSet.ReadXml(reader);
			}
			catch (XmlException)
			{
				DetailsLabel.Text = "File error! Xml file empty, not recognized or corrupted!";
				return null;
			}
			foreach (DataTable table in dataSet.Tables)
				table.EndLoadData();
			
			// Only a file that yields exactly one table is accepted. Nested elements that ReadXml
			// turns into several related tables give null, with no message.
			if (dataSet.Tables.Count != 1)
				return null;
			return dataSet.Tables[0];
		}

		// Parses the text file & makes headers
		private DataColumn[] ParseTextFile()
		{
			try
			{
				streamReader = file.OpenText();
				string firstLine = streamReader.ReadLine();
				// Index 0 is the automatic choice; any other index is used directly through the
				// separators array, e.g. index 2 gives ';'.
				if (SeparatorComboBox.SelectedIndex == 0)
					selectedSeparator = DetectSeparator(firstLine);
				else
					selectedSeparator = separators[SeparatorComboBox.SelectedIndex];
				// '+' means the automatic search found nothing usable. That happens when no
				// separator splits the first line, or when the line holds two or more '+'
				// characters, since '+' is tried first.
				if (selectedSeparator == '+')
				{
					DetailsLabel.Text = "File could not be read. Check file format and try again!";
					return null;
				}
				// The column count comes from the first line only: "DonorID;Value;Date" with ';'
				// gives three columns.
				var headers = firstLine.Split(selectedSeparator);
				int i = 0;
				var dataColumn = new DataColumn[headers.Length];
				// With the header option on, the first line's fields become column names.
				// Otherwise columns are named by position, Column_0, Column_1 and so on, and the
				// first line is kept as data.
				if (FirstRowCheckBox.Checked)
				{
					foreach (string header in headers)
					{
						dataColumn[i] = new DataColumn(header);
						i += 1;
					}
				}
				else
				{
					foreach (string header in headers)
					{
						dataColumn[i] = new DataColumn("Column_" + Convert.ToString(i, CultureInfo.CurrentCulture));
						i += 1;
					}
				}
				// Reopening rewinds to the first line so CreateTable can read the data, skipping
				// the header line itself when the header option is on.
				streamReader.Close();
				streamReader = file.OpenText();
				return dataColumn;
			}
			catch (ArgumentException)
			{
				DetailsLabel.Text = "File could not be opened!";
				return null;
			}
		}

		// Selects a separator from an array of known separators
		private char DetectSeparator(string line)
		{
			// Returns the first separator, in array order, that splits the line into more than two
			// fields, that is, one that appears at least twice. "a,b,c" gives ','. "a,b" gives at
			// most two fields for every separator, so the result is '+'. A null line, which comes
			// from an empty file, also gives '+'.
			if (line != null)
			{
				foreach (var separator in separators)
				{
					var r = line.Split(separator);
					if (r.Length > 2)
					{
						selectedSeparator = separator;
						return separator;
					}
				}
			}
			// Only reached from ParseTextFile when the index is already 0, so this assignment
			// raises no change event.
			SeparatorComboBox.SelectedIndex = 0;
			return '+';
		}

		// Create the DataTable based on the file
		private DataTable CreateTable(DataColumn[] dataColumnsArray)
		{
			// A missing file, a failed header parse and the '+' marker all end in the one general
			// message below.
			if (file != null && file.Exists && dataColumnsArray != null && selectedSeparator != '+')
			{
				var table = new DataTable();
				table.Locale = CultureInfo.CurrentCulture;
				table.Columns.AddRange(dataColumnsArray);
				// streamReader sits at the first line here. With the header option on, that line
				// is skipped because it already named the columns.
				if (!streamReader.EndOfStream && FirstRowCheckBox.Checked)
					streamReader.ReadLine();
				Cursor.Current = Cursors.WaitCursor;
				{
					try
					{
						// Every line is read: Save imports the rows of this same table.
						while (!streamReader.EndOfStream)
						{
							String line = streamReader.ReadLine();
							var values = line.Split(selectedSeparator);
							// Rows.Add throws ArgumentException when a line has more fields than
							// there are columns, which fails the whole table. A line with fewer
							// fields leaves its remaining cells at their default. Cells stay
							// strings; Save converts them.
							table.Rows.Add(values);
						}
					}
					catch (ArgumentException)
					{
						DetailsLabel.Text = "Table could not be created. Wrong file type or parse error...";
						Cursor.Current = Cursors.Default;
						return null;
					}
					// The reader is reopened once the whole file was read.
					if (streamReader.EndOfStream)
					{
						streamReader.Close();
						streamReader = file.OpenText();
					}
				}
				Cursor.Current = Cursors.Default;
				return table;
			}
			DetailsLabel.Text = "File could not be processed! Please correct options and try again!";
			return null;
		}

		// Initialize the first ListView with datatable info from file
		private void SetUpFileListView()
		{
			FileListView.BeginUpdate();
			FileListView.Items.Clear();
			if (dataTable != null)
			{
				foreach (DataColumn dataColumn in dataTable.Columns)
				{
					var listViewItem = new ListViewItem(dataColumn.Caption);
					// Item names equal the column captions. Items.Find in AddLinkButton_Click and
					// RemoveByKey in ModifyDataTableforSave use these names as keys.
					listViewItem.Name = dataColumn.Caption;
					FileListView.Items.Add(listViewItem);
				}
			}
			FileListView.EndUpdate();
		}

		// Initialize the second ListView with datatable info from database
		private void SetUpDatabaseListView()
		{
			DatabaseListView.Items.Clear();
			DatabaseListView.BeginUpdate();

			// Get the Database structure and update the Database List View...
			const string query = "select [Column_Name], [data_type] from information_schema.columns " +
			                     "where [Table_name]='Payments'";
			var dataSet = new DataSet();
			dataSet.Locale = CultureInfo.CurrentCulture;
			dataSet = Database.QueryDatabase(query, "PledgesStructure");
			if (dataSet.Tables["PledgesStructure"].Rows.Count > 0)
			{
				for (var i = 0; i < dataSet.Tables["PledgesStructure"].Rows.Count; i++)
				{
					// Only the first field of each row, the column name, becomes an item. Its Name
					// matches its text so AddLinkButton_Click can find it by key.
					var temp = Convert.ToString(dataSet.Tables["PledgesStructure"].Rows[i].ItemArray[0], CultureInfo.CurrentCulture);
					var listViewItem = new ListViewItem(temp);
					listViewItem.Name = temp;
					DatabaseListView.Items.Add(listViewItem);
				}
			}
			DatabaseListView.EndUpdate();
		}
		
		// Reset elements to default..
		private void ReloadFile()
		{
			// Rebuilding both lists discards every existing link, so changing the separator or
			// header option after linking starts the mapping over.
			InitializeElements();
			SetUpDatabaseListView();
			if (openFileDialog.FileName != null)
			{
				dataTable = ParseFile(openFileDialog.FileName);
				// On a parse failure the grid stays hidden and the file list stays empty, with the
				// reason already written to DetailsLabel.
				if (dataTable != null)
				{
					PreviewDataGrid.Visible = true;
					bindingSource.DataSource = dataTable;
					PreviewDataGrid.DataSource = bindingSource;
					SetUpFileListView();
				}
			}
		}
		
		// Removes a link and returns its columns to the lists
		private void ResetLink(ListViewItem linkListViewItem)
		{
			// Link text has the form "file+database": "Amount+Value" returns "Amount" to the file
			// list and "Value" to the database list before the link is removed.
			var header = linkListViewItem.Text.Split('+');
			ListViewItem temp = new ListViewItem(header[0]);
			temp.Name = header[0];
			FileListView.Items.Add(temp);
			temp = new ListViewItem(header[1]);
			temp.Name = header[1];
			DatabaseListView.Items.Add(temp);
			RelationshipListView.Items.Remove(linkListViewItem);
		}

		/// <summary>
		/// onOff shows or hides the preview and enables or disables the three lists. The buttons
		/// and both options are disabled in either case, and the table and its modified flag are
		/// dropped. openFileDialog_FileOk passes true; Save passes false after every row was added.
		/// </summary>
		private void ResetForm(bool onOff)
		{
			PreviewDataGrid.Visible = onOff;
			ImportButton.Enabled = false;
			alreadyModifiedTable = false;
			RemoveLinkButton.Enabled = false;
			AddLinkButton.Enabled = false;
			FileListView.Enabled = onOff;
			DatabaseListView.Enabled = onOff;
			RelationshipListView.Enabled = onOff;
			FirstRowCheckBox.Enabled = false;
			SeparatorComboBox.Enabled = false;
			dataTable = null;
		}
		#endregion
		#region Event Handling
		private void OpenFileButton_Click(object sender, EventArgs e)
		{
			// The file is loaded by openFileDialog_FileOk, not here, so a cancelled dialog leaves
			// the form as it was.
			openFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
			openFileDialog.ShowDialog();
		}

		private void AddLinkButton_Click(object sender, EventArgs e)
		{
			if (FileColumnTextBox.Text.Length > 0 && DatabaseColumnTextBox.Text.Length > 0)
			{
				// Create the new relationship item....
				ListViewItem temp = new ListViewItem(RelationshipColumnTextBox.Text);
				temp.Name = RelationshipColumnTextBox.Text;
				RelationshipListView.Items.Add(temp);
				RelationshipColumnTextBox.Text = "";
				// And remove the used items...
				foreach (ListViewItem item in FileListView.Items.Find(FileColumnTextBox.Text, false))
					FileListView.Items.Remove(item);
				foreach (ListViewItem item in DatabaseListView.Items.Find(DatabaseColumnTextBox.Text, false))
					DatabaseListView.Items.Remove(item);
				FileColumnTextBox.Text = "";
				DatabaseColumnTextBox.Text = "";
			}
		}

		private void ExitButton_Click(object sender, EventArgs e)
		{
			Close();
		}

		private void ImportButton_Click(object sender, EventArgs e)
		{
			DetailsLabel.Text = "";
			StatusLabel.Text = "Getting there!";
			Save();
		}

		private void ImportAndCloseButton_Click(object sender, EventArgs e)
		{
			Close();
		}

		private void FileListView_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Changing a ListView selection raises this event once for the deselection and once
			// for the new selection, so the flag can drop to false and rise again.
			if (FileListView.SelectedItems.Count == 1)
			{
				FileColumnTextBox.Text = FileListView.SelectedItems[0].Text;
				fileColumnSelected = true;
			}
			else
			{
				FileColumnTextBox.Text = "";
				RelationshipColumnTextBox.Text = "";
				fileColumnSelected = false;
			}
			// Import is enabled here; it is disabled only by the link list handler, ResetForm and
			// InitializeElements.
			if (fileColumnSelected && databaseColumnSelected)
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
		/// Mirrors FileListView_SelectedIndexChanged for the database side. Whichever handler runs
		/// second composes the link text from both text boxes.
		/// </summary>
		private void DatabaseListView_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (DatabaseListView.SelectedItems.Count == 1)
			{
				DatabaseColumnTextBox.Text = DatabaseListView.SelectedItems[0].Text;
				databaseColumnSelected = true;
			}
			else
			{
				DatabaseColumnTextBox.Text = "";
				RelationshipColumnTextBox.Text = "";
				databaseColumnSelected = false;
			}
			if (fileColumnSelected && databaseColumnSelected)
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
		/// This handler is also wired to RemoveLinkButton.Click, so the button and a double-click
		/// take the same path. Nothing happens unless exactly one link is selected.
		/// </summary>
		private void RelationshipListView_DoubleClick(object sender, EventArgs e)
		{
			if (RelationshipListView.SelectedItems.Count == 1)
				ResetLink(RelationshipListView.SelectedItems[0]);
		}

		private void RelationshipListView_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Clearing the link selection also disables Import until both columns are selected
			// again.
			if (RelationshipListView.SelectedItems.Count == 1)
				RemoveLinkButton.Enabled = true;
			else
			{
				ImportButton.Enabled = false;
				RemoveLinkButton.Enabled = false;
			}
		}

		private void openFileDialog_FileOk(object sender, System.ComponentModel.CancelEventArgs e)
		{
			// ResetForm(true) comes first so the old table and modified flag are dropped before
			// ReloadFile parses the new file.
			FileTextBox.Text = openFileDialog.FileName;
			ResetForm(true);
			ReloadFile();
		}

		private void SeparatorComboBox_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Skipped while loading is set. Index 0 stores '+', but ParseTextFile detects the
			// separator again for index 0 anyway.
			if (!loading)
			{
				selectedSeparator = separators[SeparatorComboBox.SelectedIndex];
				if (openFileDialog.FileName.Length > 0)
					ReloadFile();
			}
		}

		private void FirstRowCheckBox_CheckedChanged(object sender, EventArgs e)
		{
			// Reparsing rebuilds the columns with header or positional names and drops existing
			// links.
			if (openFileDialog.FileName.Length > 0)
				ReloadFile();
		}

		#endregion

		#region Save

		// 1. Validates that there is a relationship to DonorID
		private bool ValidateRelationships()
		{
			var returnValue = false;
			foreach (ListViewItem item in RelationshipListView.Items)
			{
				// This is a substring test on the whole link text, so either side may carry the
				// name, e.g. "Donor+DonorID" passes.
				if (item.Text.Contains("DonorID"))
					returnValue = true;
			}
			if (!returnValue)
				DetailsLabel.Text = " Please include a DonorID column in the import list!";
			return returnValue;
		}
		// 2. Modifies the dataTable to reflect and omit items
		private void ModifyDataTableforSave()
		{
			// After a partial save the columns already carry database names, so this runs only
			// once per table.
			if (alreadyModifiedTable)
				return;
			foreach (ListViewItem item in RelationshipListView.Items)
			{
				var headers = item.Name.Split('+');
				// Each linked file column is renamed to its database column. A different file
				// column that already carries the target name is moved aside first. Example:
				// columns Amount and Value, links "Amount+Value" and "Value+PaymentNote". Value
				// becomes Value_File and its link Name becomes "Value_File+PaymentNote", then
				// Amount becomes Value. The next iteration reads the updated Name and renames
				// Value_File to PaymentNote.
				if (headers[0] != headers[1] && dataTable.Columns.Contains(headers[1]))
				{
					bool found = false;
					foreach (ListViewItem linkListViewItem in RelationshipListView.Items)
					{
						string[] temp = linkListViewItem.Name.Split('+');
						if (temp[0] == headers[1])
						{
							temp[0] += "_File";
							linkListViewItem.Name = temp[0] + "+" + temp[1];
							dataTable.Columns[headers[1]].ColumnName += "_File";
							found = true;	// free dataTable column should not be deleted
							break;
						}
					}
					// The clashing column is not linked, so it is dropped from the table and the
					// file list. With only "Amount+Value", the file's own Value column is removed
					// and Amount takes its name.
					if (!found)
					{
						dataTable.Columns.Remove(headers[1]);
						FileListView.Items.RemoveByKey(headers[1]);
						dataTable.Columns[headers[0]].ColumnName = headers[1];
					}
					else
						dataTable.Columns[headers[0]].ColumnName = headers[1];
				}
				else
					dataTable.Columns[headers[0]].ColumnName = headers[1];
			}
			// Columns still in the file list were never linked, so they are removed and Save sees
			// only database-named columns.
			foreach (ListViewItem item in FileListView.Items)
			{
				if (dataTable.Columns.Contains(item.Text))
					dataTable.Columns.Remove(item.Text);
			}
			alreadyModifiedTable = true;
		}

		// Deal with boolean values
		private bool ParseBool(object value, out bool returnVariable)
		{
			var result = false;
			var intResult = 0;
			// Accepts "true" or "false" in any case first, then integers, where 0 gives false and
			// any other value gives true: "1" and "-5" both give true. Anything else, including an
			// empty cell, returns false with returnVariable false.
			if (Boolean.TryParse(value.ToString(), out result))
			{
				returnVariable = result;
				return true;
			}
			if (Int32.TryParse(value.ToString(), out intResult))
			{
				try
				{
					returnVariable = Convert.ToBoolean((object)intResult, CultureInfo.CurrentCulture);
					return true;
				}
				catch (InvalidCastException)
				{
					returnVariable = false;
					return false;
				}
			}
			returnVariable = false;
			return false;
		}

		// Do the thing...
		private void Save()
		{
			// added and failed count the outcomes. n counts the rows processed and numbers them in
			// the log. index is the current position in dataTable.
			int added = 0;
			int failed = 0;
			int index = 0;
			int n = 0;
			// Nothing happens when there is no DonorID link or no loaded table.
			if (ValidateRelationships() && dataTable != null)
			{
				ModifyDataTableforSave();
				log += "[" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "] Save operation begun.";
				// index advances only on failure, because an added row is removed and the next row
				// moves into its place. Take rows A, B and C where B fails. index stays 0 after A
				// is added, moves to 1 when B fails, and C, now at index 1, ends the loop once
				// added.
				while (index <= dataTable.Rows.Count-1)
				{
					var payment = new Payment();
					try
					{
						payment.AddDate = DateTime.Now;
						payment.AddUserId = General.user.UserId;
						payment.ModifyDate = DateTime.Now;
						payment.ModifyUserId = General.user.UserId;
						// Every column is optional; a missing one gets a fixed default, here
						// AccountId 1. Identifier columns that are present must hold positive
						// values, while BatchID only rejects negatives.
						if (dataTable.Columns.Contains("AccountID"))
						{
							// A cell that will not convert throws FormatException,
							// InvalidCastException or OverflowException. Each is caught as a row
							// failure below.
							payment.AccountId = Convert.ToInt32(dataTable.Rows[index]["AccountID"], CultureInfo.CurrentCulture);
							if (payment.AccountId < 1)
								throw new FormatException("AccountID must be > 0");
						}
						else
							payment.AccountId = 1;
						if (dataTable.Columns.Contains("BatchID"))
						{
							payment.BatchId = Convert.ToInt32(dataTable.Rows[index]["BatchID"], CultureInfo.CurrentCulture);
							if (payment.BatchId < 0)
								throw new FormatException("BatchID must be > 0");
						}
						else
							payment.BatchId = 0;
						if (dataTable.Columns.Contains("CampaignID"))
						{
							payment.CampaignId = Convert.ToInt32(dataTable.Rows[index]["CampaignID"], CultureInfo.CurrentCulture);
							if (payment.CampaignId < 1)
								throw new FormatException("CampaignID must be > 0");
						}
						else
							payment.CampaignId = 1;
						if (dataTable.Columns.Contains("CurrencyID"))
						{
							payment.CurrencyId = Convert.ToInt32(dataTable.Rows[index]["CurrencyID"], CultureInfo.CurrentCulture);
							if (payment.CurrencyId < 1)
								throw new FormatException("CurrencyID must be > 0");
						}
						else
							payment.CurrencyId = 1;
						if (dataTable.Columns.Contains("OrganizationID"))
							payment.OrganizationId = Convert.ToInt32(dataTable.Rows[index]["OrganizationID"], CultureInfo.CurrentCulture);
						else
							payment.OrganizationId = 1;
						// Date and Value are converted with the current culture, so date order and
						// the decimal mark follow the machine's settings.
						if (dataTable.Columns.Contains("Date"))
							payment.Date = Convert.ToDateTime(dataTable.Rows[index]["Date"], CultureInfo.CurrentCulture);
						else
							payment.Date = DateTime.Now;
						if (dataTable.Columns.Contains("DonorID"))
						{
							payment.DonorId = Convert.ToInt32(dataTable.Rows[index]["DonorID"], CultureInfo.CurrentCulture);
							if (payment.DonorId < 1)
								throw new FormatException("DonorID must be > 0");
						}
						else
							payment.DonorId = 0;
						if (dataTable.Columns.Contains("JournalID"))
							payment.JournalId = Convert.ToInt32(dataTable.Rows[index]["JournalID"], CultureInfo.CurrentCulture);
						else
							payment.JournalId = 0;
						if (dataTable.Columns.Contains("PaymentNote"))
							payment.PaymentNote = Convert.ToString(dataTable.Rows[index]["PaymentNote"], CultureInfo.CurrentCulture);
						else
							payment.PaymentNote = "";
						if (dataTable.Columns.Contains("ReceiptNote"))
							payment.ReceiptNote = Convert.ToString(dataTable.Rows[index]["ReceiptNote"], CultureInfo.CurrentCulture);
						else
							payment.ReceiptNote = "";
						payment.PaymentId = 0;
						if (dataTable.Columns.Contains("TenderID"))
						{
							payment.TenderId = Convert.ToInt32(dataTable.Rows[index]["TenderID"], CultureInfo.CurrentCulture);
							if (payment.TenderId < 1)
								throw new FormatException("TenderID must be > 0");
						}
						else
							payment.TenderId = 0;
						// A TySend value that ParseBool cannot read becomes false rather than
						// failing the row.
						if (dataTable.Columns.Contains("TySend"))
						{
							bool result;
							if (ParseBool(dataTable.Rows[index]["TySend"], out result))
								payment.ThankYouSend = result;
							else
								payment.ThankYouSend = false;
						}
						else
							payment.ThankYouSend = false;
						if (dataTable.Columns.Contains("Value"))
							payment.Value = Convert.ToDecimal(dataTable.Rows[index]["Value"], CultureInfo.CurrentCulture);
						else
							payment.Value = 0;
						if (dataTable.Columns.Contains("SolicitorID"))
						{
							payment.SolicitorId = Convert.ToInt32(dataTable.Rows[index]["SolicitorID"], CultureInfo.CurrentCulture);
							if (payment.SolicitorId < 1)
								throw new FormatException("SolicitorID must be > 0");
						}
						else
							payment.SolicitorId = 1;
						// Enum.Parse throws ArgumentException for a name that matches no member.
						// This inner catch counts that row as failed the same way the outer catch
						// does.
						try
						{
                            int dummyInt;
							// PaymentType accepts ints or type names
							if (dataTable.Columns.Contains("PaymentType"))
							{
                                // Integers go through the Payments helpers. Anything else is
                                // parsed as a member name, ignoring case for PaymentType but not
                                // for Status.
                                if (Int32.TryParse(dataTable.Rows[index]["PaymentType"].ToString(), NumberStyles.Integer, CultureInfo.CurrentCulture, out dummyInt))
								{
									payment.PaymentType = Payments.GetPaymentType(dummyInt.ToString(CultureInfo.CurrentCulture));
								}
								else
								{
									payment.PaymentType = (PaymentType) Enum.Parse(typeof (PaymentType), dataTable.Rows[index]["PaymentType"].ToString(), true);
								}
							}
							else
								payment.PaymentType = PaymentType.Cash;
							// Status accepts ints or status names
							if (dataTable.Columns.Contains("Status"))
							{
                                if (Int32.TryParse(dataTable.Rows[index]["Status"].ToString(), NumberStyles.Integer, CultureInfo.CurrentCulture, out dummyInt))
								{
									payment.Status = Payments.GetPaymentStatus(Payments.GetPaymentStatus(dummyInt));
								}
								else
								{
									payment.Status = (PaymentStatus) Enum.Parse(typeof (PaymentStatus),
									                                            Convert.ToString(dataTable.Rows[index]["Status"], CultureInfo.CurrentCulture));
								}
							}
							else
								payment.Status = PaymentStatus.Successful;
						}
						catch (ArgumentException exceptionx)
						{
							failed += 1;
							n += 1;
							DetailsLabel.Text = "One or more items not saved! Please correct options and retry!";
							index += 1;
							log += "\r\n >>>> Item " + n + " could not be saved,  error message follows: \r\n" + exceptionx.Message + "\r\n\r\n";
							continue;
						}
					}
					catch (Exception exceptionx) when (exceptionx is FormatException || exceptionx is InvalidCastException || exceptionx is OverflowException)
					{
						// Conversion failures and the range checks above land here. The row stays
						// in dataTable, and n is incremented before logging so the first row reads
						// as Item 1.
						failed += 1;
						n += 1;
						DetailsLabel.Text = "One or more items not saved! Please correct options and retry!";
						index += 1;
						log += "\r\n >>>> Item " + n + " could not be saved,  error message follows: \r\n" + exceptionx.Message + "\r\n\r\n";
						continue;
					}
					try
					{
						// A saved row is removed from dataTable; a rejected one is kept and
						// skipped. Here n is incremented after logging, so the log uses n+1 for
						// the same numbering.
						if (payment.Add())
                        {
                            dataTable.Rows.RemoveAt(index);
							added += 1;
						}
						else
						{
							log += "\r\n >>>> Item " + (n+1) + " could not be saved, error message follows: \r\n\r\n";
							failed += 1;
							index += 1;
						}
					}
					catch (SqlException)
					{
						// Every SqlException from Add gets this same DonorID message, and the row
						// is kept.
						DetailsLabel.Text = "Some imported DonorID values are not found in the database! Add these donors first!";
						log += "\r\n >>>> Item " + (n+1) + " could not be saved; there is an error in the database. Make sure the DonorID value exists in database! \r\n\r\n";
						failed += 1;
						index += 1;
					}
					n += 1;
				}
				DetailsLabel.Text = "Save Complete! " + added + " were added, and " + failed + " failed out of " + n  + " items.";
				log +=  "\r\n********* " + DetailsLabel.Text + "\r\n";
				// When rows failed, the grid shows only those rows and the mapping controls are
				// locked, because the columns already carry database names. Import stays enabled,
				// so another click retries just these rows without renaming them again.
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
					ResetForm(false);
				log += "\r\n[" + DateTime.Now.ToString(CultureInfo.CurrentCulture) + "] Save operation ended.";
				// The log window opens after every save that passed the initial checks.
				Log(log);
				log = "";
			}
		}
		#endregion

		#region Form Designer
		protected override void Dispose(bool disposing)
		{
			// components owns the binding source and tooltip created in InitializeComponent, so
			// disposing it releases them with the form.
			if (disposing && components != null)
				components.Dispose();
			base.Dispose(disposing);
		}

		/// <summary>
		/// Builds the layout and attaches the handlers. RemoveLinkButton.Click is wired to
		/// RelationshipListView_DoubleClick and openFileDialog.FileOk to openFileDialog_FileOk. The
		/// six SeparatorComboBox items follow the order of the separators array.
		/// </summary>
		private void InitializeComponent()
		{
			components = new Container();
			ComponentResourceManager resources = new ComponentResourceManager(typeof(ImportPaymentsForm));
			panel1 = new Panel();
			kPanel1 = new kPanel();
			flowLayoutPanel1 = new FlowLayoutPanel();
			ImportButton = new kButton();
			pictureBox7 = new PictureBox();
			pictureBox8 = new PictureBox();
			panel7 = new Panel();
			pbTopLine = new PictureBox();
			panel4 = new Panel();
			DetailsLabel = new Label();
			StatusLabel = new Label();
			label8 = new Label();
			label25 = new Label();
			panel2 = new Panel();
			PreviewDataGrid = new DataGridView();
			pictureBox2 = new PictureBox();
			label5 = new Label();
			DataGridLabel = new Label();
			splitContainer1 = new SplitContainer();
			SeparatorComboBox = new ComboBox();
			label4 = new Label();
			StrongValidationCheckBox = new CheckBox();
			FirstRowCheckBox = new CheckBox();
			FileTextBox = new TextBox();
			label3 = new Label();
			pictureBox1 = new PictureBox();
			label1 = new Label();
			RemoveLinkButton = new kButton();
			label9 = new Label();
			label7 = new Label();
			AddLinkButton = new kButton();
			label6 = new Label();
			RelationshipColumnTextBox = new TextBox();
			DatabaseColumnTextBox = new TextBox();
			FileColumnTextBox = new TextBox();
			RelationshipListView = new ListView();
			columnHeader3 = new ColumnHeader();
			DatabaseListView = new ListView();
			columnHeader2 = new ColumnHeader();
			FileListView = new ListView();
			columnHeader1 = new ColumnHeader();
			pictureBox3 = new PictureBox();
			label2 = new Label();
			openFileDialog = new OpenFileDialog();
			bindingSource = new BindingSource(components);
			toolTip1 = new ToolTip(components);
			OpenFileButton = new kButton();
			panel1.SuspendLayout();
			kPanel1.SuspendLayout();
			flowLayoutPanel1.SuspendLayout();
			((ISupportInitialize)(pictureBox7)).BeginInit();
			((ISupportInitialize)(pictureBox8)).BeginInit();
			((ISupportInitialize)(pbTopLine)).BeginInit();
			panel4.SuspendLayout();
			panel2.SuspendLayout();
			((ISupportInitialize)(PreviewDataGrid)).BeginInit();
			((ISupportInitialize)(pictureBox2)).BeginInit();
			splitContainer1.Panel1.SuspendLayout();
			splitContainer1.Panel2.SuspendLayout();
			splitContainer1.SuspendLayout();
			((ISupportInitialize)(pictureBox1)).BeginInit();
			((ISupportInitialize)(pictureBox3)).BeginInit();
			((ISupportInitialize)(bindingSource)).BeginInit();
			SuspendLayout();
			// 
			// panel1
			// 
			panel1.BackColor = Color.Transparent;
			panel1.Controls.Add(kPanel1);
			panel1.Dock = DockStyle.Top;
			panel1.Location = new Point(5, 5);
			panel1.Name = "panel1";
			panel1.Padding = new Padding(8, 5, 8, 5);
			panel1.Size = new Size(834, 90);
			panel1.TabIndex = 712;
			// 
			// kPanel1
			// 
			kPanel1.BackColor = Color.White;
			kPanel1.BorderColor = Color.FromArgb(225, 234, 245);
			kPanel1.ButtonLeft = 10F;
			kPanel1.ButtonRight = 20F;
			kPanel1.Controls.Add(flowLayoutPanel1);
			kPanel1.Controls.Add(panel7);
			kPanel1.Controls.Add(pbTopLine);
			kPanel1.Controls.Add(panel4);
			kPanel1.CornerFeather = 2;
			kPanel1.Dock = DockStyle.Fill;
			kPanel1.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
			kPanel1.GradientLowerColorEnd = Color.White;
			kPanel1.GradientLowerColorStart = Color.White;
			kPanel1.GradientUpperColorEnd = Color.White;
			kPanel1.ID = 0;
			kPanel1.IsLightning = false;
			kPanel1.Location = new Point(8, 5);
			kPanel1.Name = "kPanel1";
			kPanel1.Padding = new Padding(6, 0, 6, 0);
			kPanel1.Size = new Size(818, 80);
			kPanel1.TabIndex = 664;
			// 
			// flowLayoutPanel1
			// 
			flowLayoutPanel1.BackColor = Color.Transparent;
			flowLayoutPanel1.Controls.Add(OpenFileButton);
			flowLayoutPanel1.Controls.Add(ImportButton);
			flowLayoutPanel1.Controls.Add(pictureBox7);
			flowLayoutPanel1.Controls.Add(pictureBox8);
			flowLayoutPanel1.Dock = DockStyle.Fill;
			flowLayoutPanel1.Location = new Point(6, 39);
			flowLayoutPanel1.Name = "flowLayoutPanel1";
			flowLayoutPanel1.Size = new Size(806, 41);
			flowLayoutPanel1.TabIndex = 1;
			// 
			// ImportButton
			// 
			ImportButton.BackColor = Color.Transparent;
			ImportButton.BorderColorInnerNormal = Color.LightYellow;
			ImportButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			ImportButton.ButtonAlignement = TextAlignement.Left;
			ImportButton.ButtonStyle = ImageDisplayStyle.ImageLeft;
			ImportButton.CornerFeather = 1;
			ImportButton.Font = new Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
			ImportButton.Image = ((Bitmap)(resources.GetObject("ImportButton.Image")));
			ImportButton.Location = new Point(151, 3);
			ImportButton.Name = "ImportButton";
			ImportButton.Size = new Size(100, 36);
			ImportButton.TabIndex = 647;
			ImportButton.TextCtrl = "Import";
			ImportButton.Click += new EventHandler(ImportButton_Click);
			// 
			// pictureBox7
			// 
			pictureBox7.BackColor = Color.FromArgb(225, 234, 245);
			pictureBox7.Location = new Point(257, 3);
			pictureBox7.Name = "pictureBox7";
			pictureBox7.Size = new Size(1, 32);
			pictureBox7.TabIndex = 641;
			pictureBox7.TabStop = false;
			// 
			// pictureBox8
			// 
			pictureBox8.BackColor = Color.FromArgb(225, 234, 245);
			pictureBox8.Location = new Point(264, 3);
			pictureBox8.Name = "pictureBox8";
			pictureBox8.Size = new Size(1, 32);
			pictureBox8.TabIndex = 643;
			pictureBox8.TabStop = false;
			pictureBox8.Visible = false;
			// 
			// panel7
			// 
			panel7.Dock = DockStyle.Top;
			panel7.Location = new Point(6, 38);
			panel7.Name = "panel7";
			panel7.Size = new Size(806, 1);
			panel7.TabIndex = 641;
			// 
			// pbTopLine
			// 
			pbTopLine.BackColor = Color.FromArgb(225, 234, 245);
			pbTopLine.Dock = DockStyle.Top;
			pbTopLine.Location = new Point(6, 37);
			pbTopLine.Name = "pbTopLine";
			pbTopLine.Size = new Size(806, 1);
			pbTopLine.TabIndex = 640;
			pbTopLine.TabStop = false;
			pbTopLine.Visible = false;
			// 
			// panel4
			// 
			panel4.BackColor = Color.Transparent;
			panel4.Controls.Add(DetailsLabel);
			panel4.Controls.Add(StatusLabel);
			panel4.Controls.Add(label8);
			panel4.Controls.Add(label25);
			panel4.Dock = DockStyle.Top;
			panel4.Location = new Point(6, 0);
			panel4.Name = "panel4";
			panel4.Size = new Size(806, 37);
			panel4.TabIndex = 0;
			// 
			// DetailsLabel
			// 
			DetailsLabel.BackColor = Color.Transparent;
			DetailsLabel.Dock = DockStyle.Fill;
			DetailsLabel.Font = new Font("Tahoma", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(0)));
			DetailsLabel.ForeColor = Color.DarkRed;
			DetailsLabel.Location = new Point(388, 0);
			DetailsLabel.Name = "DetailsLabel";
			DetailsLabel.Size = new Size(418, 37);
			DetailsLabel.TabIndex = 240;
			DetailsLabel.TextAlign = ContentAlignment.MiddleCenter;
			// 
			// StatusLabel
			// 
			StatusLabel.Dock = DockStyle.Left;
			StatusLabel.Font = new Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(238)));
			StatusLabel.Location = new Point(273, 0);
			StatusLabel.Name = "StatusLabel";
			StatusLabel.Size = new Size(115, 37);
			StatusLabel.TabIndex = 706;
			StatusLabel.Text = "New Payment";
			StatusLabel.TextAlign = ContentAlignment.BottomLeft;
			// 
			// label8
			// 
			label8.Dock = DockStyle.Left;
			label8.Font = new Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(238)));
			label8.Location = new Point(210, 0);
			label8.Name = "label8";
			label8.Size = new Size(63, 37);
			label8.TabIndex = 705;
			label8.Text = "Status :";
			label8.TextAlign = ContentAlignment.BottomCenter;
			// 
			// label25
			// 
			label25.BackColor = Color.Transparent;
			label25.Dock = DockStyle.Left;
			label25.Font = new Font("Tahoma", 15.75F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(238)));
			label25.Location = new Point(0, 0);
			label25.Name = "label25";
			label25.Size = new Size(210, 37);
			label25.TabIndex = 239;
			label25.Text = "Payments Import";
			label25.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// panel2
			// 
			panel2.Controls.Add(PreviewDataGrid);
			panel2.Controls.Add(pictureBox2);
			panel2.Controls.Add(label5);
			panel2.Controls.Add(DataGridLabel);
			panel2.Dock = DockStyle.Bottom;
			panel2.Location = new Point(5, 337);
			panel2.Name = "panel2";
			panel2.Size = new Size(834, 216);
			panel2.TabIndex = 713;
			// 
			// PreviewDataGrid
			// 
			PreviewDataGrid.AllowUserToAddRows = false;
			PreviewDataGrid.AllowUserToDeleteRows = false;
			PreviewDataGrid.BackgroundColor = Color.White;
			PreviewDataGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			PreviewDataGrid.Location = new Point(8, 31);
			PreviewDataGrid.Name = "PreviewDataGrid";
			PreviewDataGrid.Size = new Size(816, 163);
			PreviewDataGrid.TabIndex = 716;
			// 
			// pictureBox2
			// 
			pictureBox2.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
			pictureBox2.BackColor = Color.DarkSlateBlue;
			pictureBox2.Location = new Point(140, 10);
			pictureBox2.Name = "pictureBox2";
			pictureBox2.Size = new Size(681, 1);
			pictureBox2.TabIndex = 715;
			pictureBox2.TabStop = false;
			// 
			// label5
			// 
			label5.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			label5.ForeColor = Color.DarkSlateBlue;
			label5.Location = new Point(5, 3);
			label5.Name = "label5";
			label5.Size = new Size(117, 13);
			label5.TabIndex = 714;
			label5.Text = "Import File Preview";
			label5.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// DataGridLabel
			// 
			DataGridLabel.AutoSize = true;
			DataGridLabel.Font = new Font("Tahoma", 8.25F, FontStyle.Italic);
			DataGridLabel.ForeColor = Color.DarkSlateBlue;
			DataGridLabel.Location = new Point(320, 105);
			DataGridLabel.Name = "DataGridLabel";
			DataGridLabel.Size = new Size(170, 13);
			DataGridLabel.TabIndex = 717;
			DataGridLabel.Text = "Data not available. No file loaded!";
			// 
			// splitContainer1
			// 
			splitContainer1.Dock = DockStyle.Fill;
			splitContainer1.Location = new Point(5, 95);
			splitContainer1.Name = "splitContainer1";
			splitContainer1.Panel1.Controls.Add(SeparatorComboBox);
			splitContainer1.Panel1.Controls.Add(label4);
			splitContainer1.Panel1.Controls.Add(StrongValidationCheckBox);
			splitContainer1.Panel1.Controls.Add(FirstRowCheckBox);
			splitContainer1.Panel1.Controls.Add(FileTextBox);
			splitContainer1.Panel1.Controls.Add(label3);
			splitContainer1.Panel1.Controls.Add(pictureBox1);
			splitContainer1.Panel1.Controls.Add(label1);
			splitContainer1.Panel2.Controls.Add(RemoveLinkButton);
			splitContainer1.Panel2.Controls.Add(label9);
			splitContainer1.Panel2.Controls.Add(label7);
			splitContainer1.Panel2.Controls.Add(AddLinkButton);
			splitContainer1.Panel2.Controls.Add(label6);
			splitContainer1.Panel2.Controls.Add(RelationshipColumnTextBox);
			splitContainer1.Panel2.Controls.Add(DatabaseColumnTextBox);
			splitContainer1.Panel2.Controls.Add(FileColumnTextBox);
			splitContainer1.Panel2.Controls.Add(RelationshipListView);
			splitContainer1.Panel2.Controls.Add(DatabaseListView);
			splitContainer1.Panel2.Controls.Add(FileListView);
			splitContainer1.Panel2.Controls.Add(pictureBox3);
			splitContainer1.Panel2.Controls.Add(label2);
			splitContainer1.Size = new Size(834, 242);
			splitContainer1.SplitterDistance = 298;
			splitContainer1.TabIndex = 714;
			// 
			// SeparatorComboBox
			// 
			SeparatorComboBox.DropDownStyle = ComboBoxStyle.DropDownList;
			SeparatorComboBox.FormattingEnabled = true;
			SeparatorComboBox.Items.AddRange(new object[] {
				"- Auto -",
				",",
				";",
				":",
				"|",
				"TAB"});
			SeparatorComboBox.Location = new Point(117, 58);
			SeparatorComboBox.Name = "SeparatorComboBox";
			SeparatorComboBox.Size = new Size(81, 21);
			SeparatorComboBox.TabIndex = 721;
			SeparatorComboBox.SelectedIndexChanged += new EventHandler(SeparatorComboBox_SelectedIndexChanged);
			// 
			// label4
			// 
			label4.AutoSize = true;
			label4.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			label4.ForeColor = Color.DarkSlateBlue;
			label4.Location = new Point(10, 64);
			label4.Name = "label4";
			label4.Size = new Size(104, 13);
			label4.TabIndex = 720;
			label4.Text = "Fields separator :";
			label4.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// StrongValidationCheckBox
			// 
			StrongValidationCheckBox.AutoSize = true;
			StrongValidationCheckBox.Enabled = false;
			StrongValidationCheckBox.Location = new Point(8, 118);
			StrongValidationCheckBox.Name = "StrongValidationCheckBox";
			StrongValidationCheckBox.Size = new Size(194, 17);
			StrongValidationCheckBox.TabIndex = 719;
			StrongValidationCheckBox.Text = "Strong Validation against Database";
			StrongValidationCheckBox.UseVisualStyleBackColor = true;
			// 
			// FirstRowCheckBox
			// 
			FirstRowCheckBox.AutoSize = true;
			FirstRowCheckBox.Checked = true;
			FirstRowCheckBox.CheckState = CheckState.Checked;
			FirstRowCheckBox.Location = new Point(8, 95);
			FirstRowCheckBox.Name = "FirstRowCheckBox";
			FirstRowCheckBox.Size = new Size(142, 17);
			FirstRowCheckBox.TabIndex = 718;
			FirstRowCheckBox.Text = "First row is table header";
			FirstRowCheckBox.UseVisualStyleBackColor = true;
			FirstRowCheckBox.CheckedChanged += new EventHandler(FirstRowCheckBox_CheckedChanged);
			// 
			// FileTextBox
			// 
			FileTextBox.BackColor = SystemColors.Info;
			FileTextBox.Location = new Point(117, 33);
			FileTextBox.Name = "FileTextBox";
			FileTextBox.ReadOnly = true;
			FileTextBox.Size = new Size(163, 21);
			FileTextBox.TabIndex = 717;
			// 
			// label3
			// 
			label3.AutoSize = true;
			label3.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			label3.ForeColor = Color.DarkSlateBlue;
			label3.Location = new Point(11, 36);
			label3.Name = "label3";
			label3.Size = new Size(73, 13);
			label3.TabIndex = 716;
			label3.Text = "Current file:";
			label3.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// pictureBox1
			// 
			pictureBox1.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
			pictureBox1.BackColor = Color.DarkSlateBlue;
			pictureBox1.Location = new Point(58, 12);
			pictureBox1.Name = "pictureBox1";
			pictureBox1.Size = new Size(232, 1);
			pictureBox1.TabIndex = 715;
			pictureBox1.TabStop = false;
			// 
			// label1
			// 
			label1.AutoSize = true;
			label1.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			label1.ForeColor = Color.DarkSlateBlue;
			label1.Location = new Point(5, 5);
			label1.Name = "label1";
			label1.Size = new Size(50, 13);
			label1.TabIndex = 714;
			label1.Text = "Options";
			label1.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// RemoveLinkButton
			// 
			RemoveLinkButton.BackColor = Color.Transparent;
			RemoveLinkButton.BorderColorInnerNormal = Color.LightYellow;
			RemoveLinkButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			RemoveLinkButton.CornerFeather = 1;
			RemoveLinkButton.Font = new Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
			RemoveLinkButton.Image = ((Bitmap)(resources.GetObject("RemoveLinkButton.Image")));
			RemoveLinkButton.Location = new Point(427, 189);
			RemoveLinkButton.Name = "RemoveLinkButton";
			RemoveLinkButton.Size = new Size(95, 41);
			RemoveLinkButton.TabIndex = 724;
			RemoveLinkButton.TextCtrl = "Remove Link";
			RemoveLinkButton.Click += new EventHandler(RelationshipListView_DoubleClick);
			// 
			// label9
			// 
			label9.AutoSize = true;
			label9.Location = new Point(310, 83);
			label9.Name = "label9";
			label9.Size = new Size(19, 13);
			label9.TabIndex = 723;
			label9.Text = "->";
			// 
			// label7
			// 
			label7.AutoSize = true;
			label7.Location = new Point(148, 83);
			label7.Name = "label7";
			label7.Size = new Size(15, 13);
			label7.TabIndex = 722;
			label7.Text = "+";
			// 
			// AddLinkButton
			// 
			AddLinkButton.BackColor = Color.Transparent;
			AddLinkButton.BorderColorInnerNormal = Color.LightYellow;
			AddLinkButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			AddLinkButton.CornerFeather = 1;
			AddLinkButton.Font = new Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
			AddLinkButton.Image = ((Bitmap)(resources.GetObject("AddLinkButton.Image")));
			AddLinkButton.Location = new Point(343, 189);
			AddLinkButton.Name = "AddLinkButton";
			AddLinkButton.Size = new Size(94, 41);
			AddLinkButton.TabIndex = 721;
			AddLinkButton.TextCtrl = "Add Link";
			AddLinkButton.Click += new EventHandler(AddLinkButton_Click);
			// 
			// label6
			// 
			label6.BackColor = SystemColors.Info;
			label6.Location = new Point(17, 193);
			label6.Name = "label6";
			label6.Size = new Size(273, 35);
			label6.TabIndex = 720;
			label6.Text = "Select one column from the File List and one column from the Database List and click Add.";
			label6.TextAlign = ContentAlignment.MiddleCenter;
			// 
			// RelationshipColumnTextBox
			// 
			RelationshipColumnTextBox.Location = new Point(343, 165);
			RelationshipColumnTextBox.Name = "RelationshipColumnTextBox";
			RelationshipColumnTextBox.ReadOnly = true;
			RelationshipColumnTextBox.Size = new Size(178, 21);
			RelationshipColumnTextBox.TabIndex = 719;
			// 
			// DatabaseColumnTextBox
			// 
			DatabaseColumnTextBox.Location = new Point(167, 165);
			DatabaseColumnTextBox.Name = "DatabaseColumnTextBox";
			DatabaseColumnTextBox.ReadOnly = true;
			DatabaseColumnTextBox.Size = new Size(123, 21);
			DatabaseColumnTextBox.TabIndex = 718;
			// 
			// FileColumnTextBox
			// 
			FileColumnTextBox.Location = new Point(20, 165);
			FileColumnTextBox.Name = "FileColumnTextBox";
			FileColumnTextBox.ReadOnly = true;
			FileColumnTextBox.Size = new Size(121, 21);
			FileColumnTextBox.TabIndex = 717;
			// 
			// RelationshipListView
			// 
			RelationshipListView.Columns.AddRange(new ColumnHeader[] {
				columnHeader3});
			RelationshipListView.FullRowSelect = true;
			RelationshipListView.GridLines = true;
			RelationshipListView.Location = new Point(343, 19);
			RelationshipListView.MultiSelect = false;
			RelationshipListView.Name = "RelationshipListView";
			RelationshipListView.Size = new Size(178, 140);
			RelationshipListView.TabIndex = 716;
			toolTip1.SetToolTip(RelationshipListView, "DoubleClick to remove item.");
			RelationshipListView.UseCompatibleStateImageBehavior = false;
			RelationshipListView.View = View.Details;
			RelationshipListView.DoubleClick += new EventHandler(RelationshipListView_DoubleClick);
			RelationshipListView.SelectedIndexChanged += new EventHandler(RelationshipListView_SelectedIndexChanged);
			// 
			// columnHeader3
			// 
			columnHeader3.Text = "Linked Column";
			columnHeader3.Width = 165;
			// 
			// DatabaseListView
			// 
			DatabaseListView.Columns.AddRange(new ColumnHeader[] {
				columnHeader2});
			DatabaseListView.FullRowSelect = true;
			DatabaseListView.GridLines = true;
			DatabaseListView.Location = new Point(167, 19);
			DatabaseListView.MultiSelect = false;
			DatabaseListView.Name = "DatabaseListView";
			DatabaseListView.Size = new Size(123, 140);
			DatabaseListView.TabIndex = 715;
			DatabaseListView.UseCompatibleStateImageBehavior = false;
			DatabaseListView.View = View.Details;
			DatabaseListView.SelectedIndexChanged += new EventHandler(DatabaseListView_SelectedIndexChanged);
			// 
			// columnHeader2
			// 
			columnHeader2.Text = "Database Column";
			columnHeader2.Width = 116;
			// 
			// FileListView
			// 
			FileListView.Columns.AddRange(new ColumnHeader[] {
				columnHeader1});
			FileListView.FullRowSelect = true;
			FileListView.GridLines = true;
			FileListView.Location = new Point(20, 19);
			FileListView.MultiSelect = false;
			FileListView.Name = "FileListView";
			FileListView.Size = new Size(121, 140);
			FileListView.TabIndex = 714;
			FileListView.UseCompatibleStateImageBehavior = false;
			FileListView.View = View.Details;
			FileListView.SelectedIndexChanged += new EventHandler(FileListView_SelectedIndexChanged);
			// 
			// columnHeader1
			// 
			columnHeader1.Text = "File Column";
			columnHeader1.Width = 113;
			// 
			// pictureBox3
			// 
			pictureBox3.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
			pictureBox3.BackColor = Color.DarkSlateBlue;
			pictureBox3.Location = new Point(200, 10);
			pictureBox3.Name = "pictureBox3";
			pictureBox3.Size = new Size(322, 1);
			pictureBox3.TabIndex = 713;
			pictureBox3.TabStop = false;
			// 
			// label2
			// 
			label2.AutoSize = true;
			label2.Font = new Font("Tahoma", 8.25F, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			label2.ForeColor = Color.DarkSlateBlue;
			label2.Location = new Point(3, 3);
			label2.Name = "label2";
			label2.Size = new Size(189, 13);
			label2.TabIndex = 712;
			label2.Text = "Database Relationship Selection";
			label2.TextAlign = ContentAlignment.MiddleLeft;
			// 
			// openFileDialog
			// 
			openFileDialog.Filter = "Text files (*.txt)|*.txt|CSV files (*.csv)|*.csv|XML files (*.xml)|*.xml";
			openFileDialog.RestoreDirectory = true;
			openFileDialog.FileOk += new CancelEventHandler(openFileDialog_FileOk);
			// 
			// OpenFileButton
			// 
			OpenFileButton.BackColor = Color.Transparent;
			OpenFileButton.BorderColorInnerNormal = Color.LightYellow;
			OpenFileButton.BorderColorOuterNormal = Color.FromArgb(219, 206, 153);
			OpenFileButton.ButtonAlignement = TextAlignement.Left;
			OpenFileButton.ButtonStyle = ImageDisplayStyle.ImageLeft;
			OpenFileButton.CornerFeather = 1;
			OpenFileButton.Font = new Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point, ((byte)(238)));
			OpenFileButton.Image = ((Bitmap)(resources.GetObject("OpenFileButton.Image")));
			OpenFileButton.Location = new Point(3, 3);
			OpenFileButton.Name = "OpenFileButton";
			OpenFileButton.Size = new Size(142, 36);
			OpenFileButton.TabIndex = 649;
			OpenFileButton.TextCtrl = "Open Import File";
			OpenFileButton.Click += new EventHandler(OpenFileButton_Click);
			// 
			// ImportPaymentsForm
			// 
			AutoScaleDimensions = new SizeF(6F, 13F);
			AutoScaleMode = AutoScaleMode.Font;
			BackColor = Color.White;
			ClientSize = new Size(844, 553);
			Controls.Add(splitContainer1);
			Controls.Add(panel2);
			Controls.Add(panel1);
			Font = new Font("Tahoma", 8.25F);
			ForeColor = Color.FromArgb(0, 66, 117);
			Name = "ImportPaymentsForm";
			Padding = new Padding(5, 5, 5, 0);
			Text = "Import Payments";
			panel1.ResumeLayout(false);
			kPanel1.ResumeLayout(false);
			flowLayoutPanel1.ResumeLayout(false);
			((ISupportInitialize)(pictureBox7)).EndInit();
			((ISupportInitialize)(pictureBox8)).EndInit();
			((ISupportInitialize)(pbTopLine)).EndInit();
			panel4.ResumeLayout(false);
			panel2.ResumeLayout(false);
			panel2.PerformLayout();
			((ISupportInitialize)(PreviewDataGrid)).EndInit();
			((ISupportInitialize)(pictureBox2)).EndInit();
			splitContainer1.Panel1.ResumeLayout(false);
			splitContainer1.Panel1.PerformLayout();
			splitContainer1.Panel2.ResumeLayout(false);
			splitContainer1.Panel2.PerformLayout();
			splitContainer1.ResumeLayout(false);
			((ISupportInitialize)(pictureBox1)).EndInit();
			((ISupportInitialize)(pictureBox3)).EndInit();
			((ISupportInitialize)(bindingSource)).EndInit();
			ResumeLayout(false);
		}
		#endregion
	}
}
