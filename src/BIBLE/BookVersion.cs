/*
 * Dialog for editing the Bible versions in Versions, each a name plus two file paths for the Old
 * and New Testament texts. Load lists the current versions, and selecting one copies its fields
 * into the text boxes. Add builds a new CVersion from the boxes and Remove drops the selected one,
 * changing the list box and Versions together. The two "..." buttons fill a path from an OpenFile
 * dialog, and OK and Cancel close the form with that result.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Bible
{
	/// <summary>
	/// Summary description for BookVersion.
	/// </summary>
	public class BookVersion : Form
    {
		private TextBox txtName;
        private ListBox listName;
        private Button btnAdd;
        private Button btnRemove;
		private Label label1;
        #region "Code for input"
        private Microsoft.WindowsCE.Forms.InputPanel inputPanel1;
        #endregion
        private Label label2;
        private TextBox txtOld;
        private Label label3;
        private TextBox txtNew;
        private Label label4;
        private Button btnOld;
        private Button btnNew;
        private Button btnCancel;
        private Button btnOk;

        /// <summary>
        /// Must be assigned before the form loads, since BookVersion_Load enumerates it. Add and
        /// Remove change it at once, so pressing Cancel does not undo them.
        /// </summary>
        public CVersions Versions;

        public BookVersion()
        {
			// Required for Windows Form Designer support
			InitializeComponent();

			// Remove any controls (e.g., menu bar) that automatically exposed as a result of the Form template.
			this.Menu = new MainMenu();

            // With a DialogResult set, a click on either button closes the modal form and
            // ShowDialog returns that value, so neither button needs a Click handler.
            btnOk.DialogResult = DialogResult.OK;
            btnCancel.DialogResult = DialogResult.Cancel;
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			base.Dispose(disposing);
        }

        #region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(BookVersion));
            this.txtName = new System.Windows.Forms.TextBox();
            this.listName = new System.Windows.Forms.ListBox();
            this.label1 = new System.Windows.Forms.Label();
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnRemove = new System.Windows.Forms.Button();
            this.inputPanel1 = new Microsoft.WindowsCE.Forms.InputPanel();
            this.label2 = new System.Windows.Forms.Label();
            this.txtOld = new System.Windows.Forms.TextBox();
            this.label3 = new System.Windows.Forms.Label();
            this.txtNew = new System.Windows.Forms.TextBox();
            this.label4 = new System.Windows.Forms.Label();
            this.btnOld = new System.Windows.Forms.Button();
            this.btnNew = new System.Windows.Forms.Button();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnOk = new System.Windows.Forms.Button();
            // 
            // txtName
            // 
            this.txtName.Location = new System.Drawing.Point(48, 32);
            this.txtName.Size = new System.Drawing.Size(176, 21);
            this.txtName.Text = "";
            this.txtName.GotFocus += new System.EventHandler(this.txtName_GotFocus);
            // 
            // listName
            // 
            this.listName.Location = new System.Drawing.Point(8, 160);
            this.listName.Size = new System.Drawing.Size(216, 98);
            this.listName.SelectedIndexChanged += new System.EventHandler(this.listName_SelectedIndexChanged);
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(8, 37);
            this.label1.Size = new System.Drawing.Size(40, 20);
            this.label1.Text = "Name:";
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(104, 128);
            this.btnAdd.Size = new System.Drawing.Size(56, 20);
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnRemove
            // 
            this.btnRemove.Location = new System.Drawing.Point(168, 128);
            this.btnRemove.Size = new System.Drawing.Size(56, 20);
            this.btnRemove.Text = "Remove";
            this.btnRemove.Click += new System.EventHandler(this.btnRemove_Click);
            // 
            // label2
            // 
            this.label2.Location = new System.Drawing.Point(8, 69);
            this.label2.Size = new System.Drawing.Size(32, 20);
            this.label2.Text = "Old:";
            // 
            // txtOld
            // 
            this.txtOld.Location = new System.Drawing.Point(48, 64);
            this.txtOld.Size = new System.Drawing.Size(152, 21);
            this.txtOld.Text = "";
            this.txtOld.GotFocus += new System.EventHandler(this.txtOld_GotFocus);
            // 
            // label3
            // 
            this.label3.Location = new System.Drawing.Point(8, 101);
            this.label3.Size = new System.Drawing.Size(32, 20);
            this.label3.Text = "New:";
            // 
            // txtNew
            // 
            this.txtNew.Location = new System.Drawing.Point(48, 96);
            this.txtNew.Size = new System.Drawing.Size(152, 21);
            this.txtNew.Text = "";
            this.txtNew.GotFocus += new System.EventHandler(this.txtNew_GotFocus);
            // 
            // label4
            // 
            this.label4.Font = new System.Drawing.Font("Gulim", 10F, System.Drawing.FontStyle.Regular);
            this.label4.Location = new System.Drawing.Point(8, 8);
            this.label4.Size = new System.Drawing.Size(56, 20);
            this.label4.Text = "Version";
            // 
            // btnOld
            // 
            this.btnOld.Location = new System.Drawing.Point(200, 64);
            this.btnOld.Size = new System.Drawing.Size(24, 21);
            this.btnOld.Text = "...";
            this.btnOld.Click += new System.EventHandler(this.btnOld_Click);
            // 
            // btnNew
            // 
            this.btnNew.Location = new System.Drawing.Point(200, 96);
            this.btnNew.Size = new System.Drawing.Size(24, 21);
            this.btnNew.Text = "...";
            this.btnNew.Click += new System.EventHandler(this.btnNew_Click);
            // 
            // btnCancel
            // 
            this.btnCancel.Location = new System.Drawing.Point(168, 8);
            this.btnCancel.Size = new System.Drawing.Size(56, 20);
            this.btnCancel.Text = "Cancel";
            // 
            // btnOk
            // 
            this.btnOk.Location = new System.Drawing.Point(104, 8);
            this.btnOk.Size = new System.Drawing.Size(56, 20);
            this.btnOk.Text = "OK";
            // 
            // BookVersion
            // 
            this.ClientSize = new System.Drawing.Size(234, 295);
            this.Controls.Add(this.btnOk);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.btnNew);
            this.Controls.Add(this.btnOld);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.txtNew);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.txtOld);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.listName);
            this.Controls.Add(this.txtName);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.btnRemove);
            this.Controls.Add(this.label2);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Text = "Setting";
            this.Load += new System.EventHandler(this.BookVersion_Load);

        }
		#endregion

        private void BookVersion_Load(object sender, System.EventArgs e)
        {
            txtName.Text = "";
            listName.Items.Clear();
            if( Versions.Count > 0 )
            {
                foreach( CVersion ver in Versions )
                {
                    listName.Items.Add( ver );
                }
                // Selecting index 0 raises SelectedIndexChanged, which fills the name and path
                // boxes from the first version.
                listName.SelectedIndex = 0;
            }
        }

        private void btnAdd_Click(object sender, System.EventArgs e)
        {
            // Hides the on-screen keyboard that the text boxes open on focus.
            inputPanel1.Enabled = false;
            string name = txtName.Text.Trim();
            // Adds only when the trimmed name is non-empty, a lookup of that name in Versions
            // gives null, and both paths are non-empty; otherwise the click does nothing. The
            // paths are stored as typed, untrimmed.
            if( Versions[name] == null && name.Length > 0 && txtOld.Text.Length > 0 && txtNew.Text.Length > 0 )
            {
                CVersion ver = new CVersion();
                ver.Name = name;
                ver.OldTestament = txtOld.Text;
                ver.NewTestament = txtNew.Text;

                listName.Items.Add( ver );
                Versions.Add( ver );
            }
        }

        private void btnRemove_Click(object sender, System.EventArgs e)
        {
            inputPanel1.Enabled = false;
            CVersion ver = (CVersion)listName.SelectedItem;
            if( ver != null )
            {
                listName.Items.Remove( ver );
                Versions.Remove( ver );
            }
        }

        private void listName_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            // Because this copies the selected version into the boxes, pressing Add right after
            // selecting changes nothing: its name is already found in Versions.
            CVersion ver = (CVersion)listName.SelectedItem;
            if( ver != null )
            {
                txtName.Text = ver.Name;
                txtOld.Text = ver.OldTestament;
                txtNew.Text = ver.NewTestament;
            }
        }
        private void btnClose_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void txtName_GotFocus(object sender, System.EventArgs e)
        {
            inputPanel1.Enabled = true;
        }

        private void btnOld_Click(object sender, System.EventArgs e)
        {
            // Only an OK result copies the chosen file name; cancelling leaves the path box as it
            // was.
            OpenFile dlg = new OpenFile();
            if( dlg.ShowDialog() == DialogResult.OK )
            {
	            txtOld.Text = dlg.FileName;
	        }
        }

        private void btnNew_Click(object sender, System.EventArgs e)
        {
            OpenFile dlg = new OpenFile();
            if( dlg.ShowDialog() == DialogResult.OK )
            {
	            txtNew.Text = dlg.FileName;
            }
        }

        private void txtOld_GotFocus(object sender, System.EventArgs e)
        {
            inputPanel1.Enabled = true;
        }

        private void txtNew_GotFocus(object sender, System.EventArgs e)
        {
            inputPanel1.Enabled = true;
        }
    }
}
