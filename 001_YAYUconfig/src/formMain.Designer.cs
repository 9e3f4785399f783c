namespace YAYU.config {
    partial class formMain {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent() {
            this.Label1 = new System.Windows.Forms.Label();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.CheckBox1 = new System.Windows.Forms.CheckBox();
            this.CheckBox2 = new System.Windows.Forms.CheckBox();
            this.btnSave = new System.Windows.Forms.Button();
            this.btnAddMenu = new System.Windows.Forms.Button();
            this.btnRemoveMenu = new System.Windows.Forms.Button();
            this.SuspendLayout();
            //
            // Label1
            //
            this.Label1.Location = new System.Drawing.Point(8, 8);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(344, 16);
            this.Label1.Text = "Adresse des Dateihosts (mit \"/\" am Ende):";
            //
            // TextBox1
            //
            this.TextBox1.Location = new System.Drawing.Point(8, 28);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(344, 20);
            this.TextBox1.TabIndex = 0;
            this.TextBox1.Text = "http://";
            //
            // CheckBox1
            //
            this.CheckBox1.Location = new System.Drawing.Point(8, 56);
            this.CheckBox1.Name = "CheckBox1";
            this.CheckBox1.Size = new System.Drawing.Size(344, 32);
            this.CheckBox1.TabIndex = 1;
            this.CheckBox1.Text = "Nach dem Hochladen den Direktlink in die Zwischenablage kopieren, ohne Ergebnisfenster";
            //
            // CheckBox2
            //
            this.CheckBox2.Location = new System.Drawing.Point(8, 92);
            this.CheckBox2.Name = "CheckBox2";
            this.CheckBox2.Size = new System.Drawing.Size(344, 32);
            this.CheckBox2.TabIndex = 2;
            this.CheckBox2.Text = "YAYU.net beenden, sobald ein Link kopiert wurde";
            //
            // btnSave
            //
            this.btnSave.Location = new System.Drawing.Point(8, 132);
            this.btnSave.Name = "btnSave";
            this.btnSave.Size = new System.Drawing.Size(344, 24);
            this.btnSave.TabIndex = 3;
            this.btnSave.Text = "Speichern";
            this.btnSave.Click += new System.EventHandler(this.btnSave_Click);
            //
            // btnAddMenu
            //
            this.btnAddMenu.Location = new System.Drawing.Point(8, 164);
            this.btnAddMenu.Name = "btnAddMenu";
            this.btnAddMenu.Size = new System.Drawing.Size(168, 24);
            this.btnAddMenu.TabIndex = 4;
            this.btnAddMenu.Text = "Ins Kontextmenü eintragen";
            this.btnAddMenu.Click += new System.EventHandler(this.btnAddMenu_Click);
            //
            // btnRemoveMenu
            //
            this.btnRemoveMenu.Location = new System.Drawing.Point(184, 164);
            this.btnRemoveMenu.Name = "btnRemoveMenu";
            this.btnRemoveMenu.Size = new System.Drawing.Size(168, 24);
            this.btnRemoveMenu.TabIndex = 5;
            this.btnRemoveMenu.Text = "Aus Kontextmenü entfernen";
            this.btnRemoveMenu.Click += new System.EventHandler(this.btnRemoveMenu_Click);
            //
            // formMain
            //
            this.ClientSize = new System.Drawing.Size(360, 196);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.TextBox1);
            this.Controls.Add(this.CheckBox1);
            this.Controls.Add(this.CheckBox2);
            this.Controls.Add(this.btnSave);
            this.Controls.Add(this.btnAddMenu);
            this.Controls.Add(this.btnRemoveMenu);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "formMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "YAYU.config";
            this.Load += new System.EventHandler(this.formMain_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.TextBox TextBox1;
        internal System.Windows.Forms.CheckBox CheckBox1;
        internal System.Windows.Forms.CheckBox CheckBox2;
        private System.Windows.Forms.Button btnSave;
        private System.Windows.Forms.Button btnAddMenu;
        private System.Windows.Forms.Button btnRemoveMenu;
    }
}
