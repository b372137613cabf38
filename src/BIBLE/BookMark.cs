/*
 * Dialog for naming and storing one bookmark, Mark, in the bookmark collection of the Book form
 * given to the constructor, and for removing stored ones. Load shows Mark's name and lists the
 * stored bookmarks. Add and Remove change the on-screen list and parent.bookmarks together, so the
 * two hold the same items.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Bible
{
	/// <summary>
	/// Summary description for BookMark.
	/// </summary>
	public class BookMark : Form
    {
		private Button btnClose;
		private TextBox txtName;
        private ListBox listName;
        private Button btnAdd;
        private Button btnRemove;
		private Label label1;
        private Book parent;
        #region "Code for input"
        private Microsoft.WindowsCE.Forms.InputPanel inputPanel1;
        #endregion

        /// <summary>
        /// Must be set by the caller before the form loads, because BookMark_Load reads Mark.Name;
        /// it is the bookmark the Add button stores.
        /// </summary>
        public CBookMark Mark;

        public BookMark( Book parent )
        {
			// Required for Windows Form Designer support
			InitializeComponent();
            this.parent = parent;

			// Remove any controls (e.g., menu bar) that automatically exposed as a result of the Form template.
			this.Menu = new MainMenu();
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
            System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(BookMark));
            this.btnClose = new System.Windows.Forms.Button();
            this.txtName = new System.Windows.Forms.TextBox();
            this.listName = new System.Windows.Forms.ListBox();
            this.label1 = new System.Windows.Forms.Label();
            this.btnAdd = new System.Windows.Forms.Button();
            this.btnRemove = new System.Windows.Forms.Button();
            this.inputPanel1 = new Microsoft.WindowsCE.Forms.InputPanel();
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(136, 160);
            this.btnClose.Size = new System.Drawing.Size(88, 20);
            this.btnClose.Text = "Close";
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // txtName
            // 
            this.txtName.Location = new System.Drawing.Point(136, 32);
            this.txtName.Size = new System.Drawing.Size(88, 21);
            this.txtName.Text = "";
            this.txtName.GotFocus += new System.EventHandler(this.txtName_GotFocus);
            // 
            // listName
            // 
            this.listName.Location = new System.Drawing.Point(8, 8);
            this.listName.Size = new System.Drawing.Size(112, 182);
            // 
            // label1
            // 
            this.label1.Location = new System.Drawing.Point(136, 8);
            this.label1.Size = new System.Drawing.Size(88, 20);
            this.label1.Text = "Name:";
            // 
            // btnAdd
            // 
            this.btnAdd.Location = new System.Drawing.Point(136, 80);
            this.btnAdd.Size = new System.Drawing.Size(88, 20);
            this.btnAdd.Text = "Add";
            this.btnAdd.Click += new System.EventHandler(this.btnAdd_Click);
            // 
            // btnRemove
            // 
            this.btnRemove.Location = new System.Drawing.Point(136, 104);
            this.btnRemove.Size = new System.Drawing.Size(88, 20);
            this.btnRemove.Text = "Remove";
            this.btnRemove.Click += new System.EventHandler(this.btnRemove_Click);
            // 
            // BookMark
            // 
            this.ClientSize = new System.Drawing.Size(234, 295);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.listName);
            this.Controls.Add(this.txtName);
            this.Controls.Add(this.btnClose);
            this.Controls.Add(this.btnAdd);
            this.Controls.Add(this.btnRemove);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Text = "Book Mark";
            this.Load += new System.EventHandler(this.BookMark_Load);

        }
		#endregion

        private void BookMark_Load(object sender, System.EventArgs e)
        {
            txtName.Text = Mark.Name;
            listName.Items.Clear();
            // With no stored bookmarks the list stays empty and nothing is selected, so Remove
            // then does nothing.
            if( parent.bookmarks.Count > 0 )
            {
                foreach( CBookMark bm in parent.bookmarks )
                {
                    listName.Items.Add( bm );
                }
                listName.SelectedIndex = 0;
            }
        }

        private void btnAdd_Click(object sender, System.EventArgs e)
        {
            string name = txtName.Text;
            // A bookmark already stored is neither renamed nor added a second time.
            if( parent.bookmarks.IndexOf( Mark ) >= 0 )
                return;
            // A name already in the collection is not stored. A "*" is appended and shown, and the
            // user must press Add again, which repeats this check: "Ps" when taken becomes "Ps*",
            // and if that is taken too, "Ps**".
            if( parent.bookmarks[name] != null )
            {
                name = name + "*";
                Mark.Name = name;
                txtName.Text = name;
                return;
            }

            // Must come before the collection's Add, which keys its name table on Mark.Name as it
            // is at that moment.
            Mark.Name = name;
            listName.Items.Add( Mark );
            parent.bookmarks.Add( Mark );
        }

        private void btnRemove_Click(object sender, System.EventArgs e)
        {
            // SelectedItem is null when nothing is selected; the list holds only CBookMark
            // objects, so the cast holds.
            CBookMark mark = (CBookMark)listName.SelectedItem;
            if( mark != null )
            {
                listName.Items.Remove( mark );
                parent.bookmarks.Remove( mark );
            }
        }
        private void btnClose_Click(object sender, System.EventArgs e)
        {
            this.Close();
        }

        private void txtName_GotFocus(object sender, System.EventArgs e)
        {
            // Shows the on-screen keyboard when the name box gains focus; nothing in this form
            // hides it again.
            inputPanel1.Enabled = true;
        }
    }
}
