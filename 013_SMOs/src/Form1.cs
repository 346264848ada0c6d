/*
 * A Windows Forms window that drives SQL Server through SMO: it lists reachable servers, lists
 * databases with their tables or users, creates a fixed database with one table, and backs up and
 * restores the fixed database Northwind through one fixed file. Each button handler builds its own
 * Server object from the name in TextBox1. When the checkbox is ticked, the handler switches that
 * connection to SQL Server login with the name and password fields. The control fields sit behind
 * properties whose setters move the Click or CheckedChanged handler from the old control to the
 * new one, so the assignments in InitializeComponent wire every event. Backup and restore share
 * one progress handler and one completion handler, and these drive the progress bar.
 */
using Microsoft.SqlServer.Management.Common;
using Microsoft.SqlServer.Management.Smo;
using Microsoft.VisualBasic;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace SMOs
{
	/// <summary>
	/// No state survives between clicks apart from the controls themselves; every handler opens its
	/// own connection from the current text box values.
	/// </summary>
	[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public class Form1 : System.Windows.Forms.Form
	{
		public Form1()
		{
			// Load is raised only when the form is first shown, after construction ends, so
			// attaching it before InitializeComponent does not change when Form1_Load runs.
			Load += new EventHandler(Form1_Load);
			// InitializeComponent assigns the controls through the properties below, and those
			// setters are what attach the button and checkbox handlers.
			InitializeComponent();
		}

		#region Windows Form Designer generated code

		//Form overrides dispose to clean up the component list.
		[System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			// InitializeComponent never assigns components, so it stays null here and only the
			// base dispose runs; the null check keeps that case from throwing.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private System.ComponentModel.IContainer components;

		/// <summary>
		/// Backing fields for the controls; the rest of the class reaches them through the
		/// same-named properties, which carry the event wiring.
		/// </summary>
		private System.Windows.Forms.Button _Button3;
		private System.Windows.Forms.Label _label1;
		private System.Windows.Forms.Button _Button2;
		private System.Windows.Forms.TextBox _TextBox1;
		private System.Windows.Forms.Button _Button1;
		private System.Windows.Forms.ListBox _ListBox1;
		private System.Windows.Forms.GroupBox _groupBox1;
		private System.Windows.Forms.Label _label3;
		private System.Windows.Forms.Label _label2;
		private System.Windows.Forms.TextBox _textBox3;
		private System.Windows.Forms.TextBox _textBox2;
		private System.Windows.Forms.CheckBox _checkBox1;

		private System.Windows.Forms.Button _button6;
		private System.Windows.Forms.ProgressBar _progressBar1;
		private System.Windows.Forms.Button _button5;
		private System.Windows.Forms.Button _button4;

		/// <summary>
		/// Creates every control, sets its layout, and adds it to the form between SuspendLayout
		/// and ResumeLayout so layout runs once at the end; the credentials group starts hidden.
		/// </summary>
		private void InitializeComponent()
		{
			Button3 = new Button();
			label1 = new Label();
			Button2 = new Button();
			TextBox1 = new TextBox();
			Button1 = new Button();
			ListBox1 = new ListBox();
            groupBox1 = new GroupBox();
            label3 = new Label();
            label2 = new Label();
            textBox3 = new TextBox();
            textBox2 = new TextBox();
            checkBox1 = new CheckBox();
            button6 = new Button();
            progressBar1 = new ProgressBar();
            button5 = new Button();
            button4 = new Button();
            groupBox1.SuspendLayout();
            SuspendLayout();
            // 
            // Button3
            // 
            Button3.Location = new Point(291, 10);
            Button3.Name = "Button3";
            Button3.Size = new Size(133, 37);
            Button3.TabIndex = 11;
            Button3.Text = "Datenbank/Tabelle erstellen";
            Button3.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Location = new Point(441, 103);
            label1.Name = "label1";
            label1.Size = new Size(41, 13);
            label1.TabIndex = 10;
            label1.Text = "Server:";
            // 
            // Button2
            // 
            Button2.Location = new Point(13, 10);
            Button2.Name = "Button2";
            Button2.Size = new Size(133, 37);
            Button2.TabIndex = 9;
            Button2.Text = "Server auflisten";
            Button2.UseVisualStyleBackColor = true;
            // 
            // TextBox1
            // 
            TextBox1.Location = new Point(440, 119);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new Size(147, 20);
            TextBox1.TabIndex = 8;
            TextBox1.Text = "dbhost.example";
            // 
            // Button1
            // 
            Button1.Location = new Point(151, 10);
            Button1.Name = "Button1";
            Button1.Size = new Size(133, 37);
            Button1.TabIndex = 7;
            Button1.Text = "Datenbanken/Tabellen auflisten";
            Button1.UseVisualStyleBackColor = true;
            // 
            // ListBox1
            // 
            ListBox1.FormattingEnabled = true;
            ListBox1.Location = new Point(13, 102);
            ListBox1.Name = "ListBox1";
            ListBox1.Size = new Size(411, 186);
            ListBox1.TabIndex = 6;
            // 
            // groupBox1
            // 
            groupBox1.Controls.Add(label3);
            groupBox1.Controls.Add(label2);
            groupBox1.Controls.Add(textBox3);
            groupBox1.Controls.Add(textBox2);
            groupBox1.Location = new Point(440, 183);
            groupBox1.Name = "groupBox1";
            groupBox1.Size = new Size(200, 81);
            groupBox1.TabIndex = 13;
            groupBox1.TabStop = false;
            groupBox1.Text = "Anmeldedaten";
            groupBox1.Visible = false;
            // 
            // label3
            // 
            label3.AutoSize = true;
            label3.Location = new Point(9, 49);
            label3.Name = "label3";
            label3.Size = new Size(50, 13);
            label3.TabIndex = 14;
            label3.Text = "Passwort";
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Location = new Point(9, 23);
            label2.Name = "label2";
            label2.Size = new Size(35, 13);
            label2.TabIndex = 13;
            label2.Text = "Name";
            // 
            // textBox3
            // 
            textBox3.Location = new Point(65, 49);
            textBox3.Name = "textBox3";
            textBox3.Size = new Size(100, 20);
            textBox3.TabIndex = 12;
            // 
            // textBox2
            // 
            textBox2.Location = new Point(65, 23);
            textBox2.Name = "textBox2";
            textBox2.Size = new Size(100, 20);
            textBox2.TabIndex = 11;
            // 
            // checkBox1
            // 
            checkBox1.AutoSize = true;
            checkBox1.Location = new Point(440, 151);
            checkBox1.Name = "checkBox1";
            checkBox1.Size = new Size(137, 17);
            checkBox1.TabIndex = 12;
            checkBox1.Text = "SQL Server-Anmeldung";
            checkBox1.UseVisualStyleBackColor = true;
            // 
            // button6
            // 
            button6.Location = new Point(291, 51);
            button6.Name = "button6";
            button6.Size = new Size(133, 37);
            button6.TabIndex = 19;
            button6.Text = "Restore";
            button6.UseVisualStyleBackColor = true;
            // 
            // progressBar1
            // 
            progressBar1.Location = new Point(12, 294);
            progressBar1.Name = "progressBar1";
            progressBar1.Size = new Size(658, 23);
            progressBar1.TabIndex = 18;
            // 
            // button5
            // 
            button5.Location = new Point(152, 51);
            button5.Name = "button5";
            button5.Size = new Size(133, 37);
            button5.TabIndex = 17;
            button5.Text = "Backup";
            button5.UseVisualStyleBackColor = true;
            // 
            // button4
            // 
            button4.Location = new Point(13, 51);
            button4.Name = "button4";
            button4.Size = new Size(133, 37);
            button4.TabIndex = 16;
            button4.Text = "User auflisten";
            button4.UseVisualStyleBackColor = true;
            // 
            // Form1
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(680, 328);
            Controls.Add(button6);
            Controls.Add(progressBar1);
            Controls.Add(button5);
            Controls.Add(button4);
            Controls.Add(groupBox1);
            Controls.Add(checkBox1);
            Controls.Add(Button3);
            Controls.Add(label1);
            Controls.Add(Button2);
            Controls.Add(TextBox1);
            Controls.Add(Button1);
            Controls.Add(ListBox1);
            Name = "Form1";
            Text = "Einstieg SMOs";
            groupBox1.ResumeLayout(false);
            groupBox1.PerformLayout();
            ResumeLayout(false);
            PerformLayout();

		}


		/// <summary>
		/// The setter detaches the handler from the old button before storing the new one;
		/// delegates created for the same method and target compare equal, so -= removes the one
		/// added earlier. Assigning null only detaches.
		/// </summary>
		private System.Windows.Forms.Button Button3
		{
			get { return _Button3; }
			// Synchronized locks on the form instance for the setter call, so two concurrent
			// assignments cannot interleave the detach and attach steps.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(Button3_Click);
				if (_Button3 != null)
				{
					_Button3.Click -= eventHandler;
				}
				_Button3 = value;
				if (_Button3 != null)
				{
					_Button3.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Label label1
		{
			get { return _label1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _label1 = value; }
		}

		private System.Windows.Forms.Button Button2
		{
			get { return _Button2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(Button2_Click);
				if (_Button2 != null)
				{
					_Button2.Click -= eventHandler;
				}
				_Button2 = value;
				if (_Button2 != null)
				{
					_Button2.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.TextBox TextBox1
		{
			get { return _TextBox1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TextBox1 = value; }
		}

		private System.Windows.Forms.Button Button1
		{
			get { return _Button1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(Button1_Click);
				if (_Button1 != null)
				{
					_Button1.Click -= eventHandler;
				}
				_Button1 = value;
				if (_Button1 != null)
				{
					_Button1.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.ListBox ListBox1
		{
			get { return _ListBox1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ListBox1 = value; }
		}

        private System.Windows.Forms.GroupBox groupBox1
        {
            get { return _groupBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _groupBox1 = value; }
        }

        private System.Windows.Forms.Label label3
        {
            get { return _label3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _label3 = value; }
        }

        private System.Windows.Forms.Label label2
        {
            get { return _label2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _label2 = value; }
        }

        private System.Windows.Forms.TextBox textBox3
        {
            get { return _textBox3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _textBox3 = value; }
        }

        private System.Windows.Forms.TextBox textBox2
        {
            get { return _textBox2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _textBox2 = value; }
        }

        /// <summary>
        /// Same swap pattern as the buttons, but on CheckedChanged, so toggling the box shows or
        /// hides the credentials group.
        /// </summary>
        private System.Windows.Forms.CheckBox checkBox1
        {
            get { return _checkBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = new EventHandler(checkBox1_CheckedChanged);
                if (_checkBox1 != null)
                {
                    _checkBox1.CheckedChanged -= eventHandler;
                }
                _checkBox1 = value;
                if (_checkBox1 != null)
                {
                    _checkBox1.CheckedChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Button button6
		{
			get { return _button6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(button6_Click);
				if (_button6 != null)
				{
					_button6.Click -= eventHandler;
				}
				_button6 = value;
				if (_button6 != null)
				{
					_button6.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.ProgressBar progressBar1
		{
			get { return _progressBar1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _progressBar1 = value; }
		}

		private System.Windows.Forms.Button button5
		{
			get { return _button5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(button5_Click);
				if (_button5 != null)
				{
					_button5.Click -= eventHandler;
				}
				_button5 = value;
				if (_button5 != null)
				{
					_button5.Click += eventHandler;
				}
			}
		}

		private System.Windows.Forms.Button button4
		{
			get { return _button4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = new EventHandler(button4_Click);
				if (_button4 != null)
				{
					_button4.Click -= eventHandler;
				}
				_button4 = value;
				if (_button4 != null)
				{
					_button4.Click += eventHandler;
				}
			}
		}
		#endregion

		/// <summary>
		/// EnumAvailableSqlServers(false) searches the network as well as the local machine. Each
		/// row of the result table holds the full instance name (server\instance) in its "Name" column.
		/// </summary>
		private void Button2_Click(object sender, EventArgs e)
		{
			// Clearing first makes each click replace the list rather than append to it.
			ListBox1.Items.Clear();
			// Datentabelle mit erreichbaren SQL Servern
			DataTable dtServers = SmoApplication.EnumAvailableSqlServers(false);
			// Namen der Server aus der Tabelle lesen und in die Auflistung einfügen
			foreach (DataRow drServer in dtServers.Rows)
			{
				ListBox1.Items.Add(drServer["Name"].ToString());
			}
		}

		/// <summary>
		/// Lists every database on the server in TextBox1. A system database gets one "(System)"
		/// line, and a user database gets a header line followed by its table names indented by
		/// four spaces.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			ListBox1.Items.Clear();
			// Objekt für Zugriff auf die Instanz des SQL Servers
			Server srv = new Server(TextBox1.Text);
			// Login and Password take effect only because LoginSecure is set to false; when the
			// box is unticked, the connection settings stay as SMO creates them. The same block
			// repeats in every server handler.
			if (checkBox1.Checked)
			{
				srv.ConnectionContext.LoginSecure = false;
				srv.ConnectionContext.Login = textBox2.Text;
				srv.ConnectionContext.Password = textBox3.Text;
			}
			// Durchlaufen der Datenbanken
			foreach (Database dbs in srv.Databases)
			{
				if (dbs.IsSystemObject)
					// Systemdatenbanken
					ListBox1.Items.Add("(System) " + dbs.Name);
				else
				{
					// Benutzerdatenbanken
					ListBox1.Items.Add(dbs.Name + "---------------------");
					// An exception while reading one database's tables is swallowed so the loop
					// goes on to the next database; that database then shows only its header line.
					try
					{
						// Tabellen der Datenbank einlesen
						foreach (Table Tbl in dbs.Tables)
						{
							// Namen der Tabellen für die Liste
							ListBox1.Items.Add("    " + Tbl.Name);
						}
					}
					catch (Exception ex)
					{
					}
				}
			}
		}

		/// <summary>
		/// Creates the database BuchBeispiel, then the table ErsteTabelle inside it. The database
		/// must exist before NewTable.Create. All columns and the index must be added before that
		/// call, because Create builds the table with whatever the objects hold at that moment. A
		/// second click fails at NewDatabase.Create because the database already exists.
		/// </summary>
		private void Button3_Click(object sender, EventArgs e)
		{
			ListBox1.Items.Clear();
			// Objekt für Zugriff auf die Instanz des SQL Servers
			Server srv = new Server(TextBox1.Text);

            if (checkBox1.Checked)
            {
                srv.ConnectionContext.LoginSecure = false;
                srv.ConnectionContext.Login = textBox2.Text;
                srv.ConnectionContext.Password = textBox3.Text;
            }
            // Objekt für neue Datenbank mit angegebenen Namen an den SQL Server binden
            Database NewDatabase = new Database(srv, "BuchBeispiel");
            // Eigentliche Erstellung der neuen Datenbank
            NewDatabase.Create();

			Table NewTable = new Table(NewDatabase, "ErsteTabelle");

			Column NewColumn = new Column(NewTable, "Id");
			NewColumn.DataType = DataType.Int;
			NewColumn.Nullable = false;
			// Seed 1 with increment 1 numbers the inserted rows 1, 2, 3 and so on.
			NewColumn.Identity = true;
			NewColumn.IdentitySeed = 1;
			NewColumn.IdentityIncrement = 1;
            // Spalte der Tabelle anfügen
            NewTable.Columns.Add(NewColumn);

			NewColumn = new Column(NewTable, "Nachname");
			NewColumn.DataType = DataType.VarChar(50);
			NewColumn.Nullable = false;
			NewTable.Columns.Add(NewColumn);

			// DriPrimaryKey makes this index the table's primary key constraint, named
			// PK_ErsteTabelle, over the Id column.
			Index NewIndex = new Index(NewTable, "PK_ErsteTabelle");
			NewIndex.IndexKeyType = IndexKeyType.DriPrimaryKey;

			NewIndex.IndexedColumns.Add(new IndexedColumn(NewIndex, "Id"));
            // Index an die Tabelle anfügen
            NewTable.Indexes.Add(NewIndex);

			// Tabelle erzeugen
			NewTable.Create();
		}

		private void Form1_Load(object sender, EventArgs e)
		{

		}

		/// <summary>
		/// Same walk as Button1_Click, but lists each user database's users instead of its tables.
		/// </summary>
		private void button4_Click(object sender, EventArgs e)
		{
			ListBox1.Items.Clear();
			// Objekt für Zugriff auf die Instanz des SQL Servers
			Server srv = new Server(TextBox1.Text);
			if (checkBox1.Checked)
			{
				srv.ConnectionContext.LoginSecure = false;
				srv.ConnectionContext.Login = textBox2.Text;
				srv.ConnectionContext.Password = textBox3.Text;
			}
			// Durchlaufen der Datenbanken
			foreach (Database dbs in srv.Databases)
			{
				if (dbs.IsSystemObject)
					// Systemdatenbanken
					ListBox1.Items.Add("(System) " + dbs.Name);
				else
				{
					// Benutzerdatenbanken
					ListBox1.Items.Add(dbs.Name + "---------------------");
					// A database whose users cannot be read is skipped silently and keeps only its
					// header line.
					try
					{
						// Benutzer der Datenbank einlesen
						foreach (User Usr in dbs.Users)
						{
							// Namen der Benutzer für die Liste
							ListBox1.Items.Add("    " + Usr.Name);
						}
					}
					catch (Exception ex)
					{
					}
				}
			}
		}

		/// <summary>
		/// Takes a full database backup of Northwind into c:\temp\Sicherung.bak. Incremental false
		/// means a full rather than differential backup, and Initialize true overwrites the backup
		/// sets already in the file instead of appending. SqlBackup does not return until the
		/// backup ends, raising the progress and completion events along the way.
		/// </summary>
		private void button5_Click(object sender, EventArgs e)
		{
			// Objekt für Zugriff auf die Instanz des SQL Servers
			Server srv = new Server(TextBox1.Text);
			if (checkBox1.Checked)
			{
				srv.ConnectionContext.LoginSecure = false;
				srv.ConnectionContext.Login = textBox2.Text;
				srv.ConnectionContext.Password = textBox3.Text;
			}
			Backup bck = new Backup();
			// Art des BackUps (BckTyp = 0, Database - Datenbanksicherung; BckTyp = 1, File - Dateisicherung; 
			// BckTyp = 2, Transaktionsprotokoll - Protokollsicherung
			bck.Action = BackupActionType.Database;
			// Datenbank festlegen
			bck.Database = "Northwind";
			// Differentialsicherung ausführen? True - ja, False - nein
			bck.Incremental = false;
			// Die vorherigen Backups überschreiben True - ja, False - nein
			bck.Initialize = true;
			// Bestimmung am welchem Zeitpunkt der Event feuern soll z.B. 10%
			bck.PercentCompleteNotification = 10;
			// der Event den es auszulösen gilt
			bck.PercentComplete += new PercentCompleteEventHandler(this.bck_PercentComplete);
			// Event wenn das Backup fertig ist
			bck.Complete += new ServerMessageEventHandler(this.bck_Complete);
			// Das Ziel des Backups bestimmen
			bck.Devices.Add(new BackupDeviceItem(@"c:\temp\Sicherung.bak", DeviceType.File));
			// Das Backup wird ausgeführt
			bck.SqlBackup(srv);
		}

		/// <summary>
		/// Shared by backup and restore. MessageBox.Show is modal, so the bar resets to 0 only
		/// after the message is dismissed.
		/// </summary>
		private void bck_Complete(object sender, ServerMessageEventArgs e)
		{
			MessageBox.Show("Fertig !");
			progressBar1.Value = 0;
		}

		/// <summary>
		/// e.Percent runs from 0 to 100, which fits the ProgressBar's default range;
		/// InitializeComponent leaves Minimum and Maximum unchanged. With a notification step of
		/// 10, the backup moves the bar in steps of ten.
		/// </summary>
		private void bck_PercentComplete(object sender, PercentCompleteEventArgs e)
		{
			progressBar1.Value = e.Percent;
		}

		/// <summary>
		/// Restores Northwind from the file that button5_Click writes, so that file must already
		/// exist. Unlike the backup, no PercentCompleteNotification is set here, so progress events
		/// come at the Restore object's default interval.
		/// </summary>
		private void button6_Click(object sender, EventArgs e)
		{
			// Objekt für Zugriff auf die Instanz des SQL Servers
			Server srv = new Server(TextBox1.Text);
			if (checkBox1.Checked)
			{
				srv.ConnectionContext.LoginSecure = false;
				srv.ConnectionContext.Login = textBox2.Text;
				srv.ConnectionContext.Password = textBox3.Text;
			}
			Restore rst = new Restore();
			// Art der Restore (RstTyp = 0, Database - Restore der Datenbank; RstTyp = 1, File - Restore Datei, 
			// RstTyp = 2, Log - Restore Protokolldatei
			rst.Action = RestoreActionType.Database;
			// Datenbank die restored werden soll
			rst.Database = "Northwind";
			// Event der über den aktuellen Zustand des Restores informiert
			rst.PercentComplete += new PercentCompleteEventHandler(this.bck_PercentComplete);
			// Event der beim beenden ausgelöst wird
			rst.Complete += new ServerMessageEventHandler(this.bck_Complete);
			// Quelle des Restores bestimmen
			rst.Devices.Add(new BackupDeviceItem(@"c:\temp\Sicherung.bak", DeviceType.File));
			// Restore ausführen
			rst.SqlRestore(srv);
		}

		/// <summary>
		/// The name and password fields keep their text while hidden, but every handler reads them
		/// only when the box is ticked.
		/// </summary>
		private void checkBox1_CheckedChanged(object sender, EventArgs e)
		{
			groupBox1.Visible = checkBox1.Checked;
		}
	}
}
