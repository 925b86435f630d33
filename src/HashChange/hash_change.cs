/*
 * A user control for editing the encryption hash kept in application settings. The Change button
 * applies the text box value, the Reset button restores the default, and a third button opens a
 * reference page. InitializeComponent wires the click handlers, so they work only after the
 * constructor has built the controls.
 */
namespace Encryptor
{
    using Bunifu.Framework.UI;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// Settings panel for the encryption hash; the persisted setting and the static Form1.hash are
    /// both written on each change, so new and current sessions see the same value.
    /// </summary>
    public class hash_change : UserControl
    {
        private BunifuFlatButton btn_ques;
        private BunifuFlatButton reset_hash;
        private BunifuFlatButton btn_change;
        private BunifuMaterialTextbox txt_hash;
        private BunifuSeparator bunifuSeparator6;
        private Label label1;
        private BunifuSeparator bunifuSeparator5;
        private BunifuSeparator bunifuSeparator3;
        private BunifuSeparator bunifuSeparator2;
        private BunifuSeparator bunifuSeparator1;
        private IContainer components = null;

        public hash_change()
        {
            this.InitializeComponent();
        }

        private void btn_change_Click(object sender, EventArgs e)
        {
            // Only the exact empty string is rejected; whitespace-only text passes and is saved.
            if (this.txt_hash.Text != "")
            {
                // Assigning the property changes only the in-memory settings object; the following
                // Save writes it to the user configuration so it survives a restart.
                Properties.Settings.Default.hash = this.txt_hash.Text;
                Properties.Settings.Default.Save();
                // Settings.Save only affects later loads; this updates the running form's copy so
                // the next encryption uses it at once.
                Form1.hash = this.txt_hash.Text;
                // The caption change is the only success feedback the user sees.
                this.btn_change.Text = "Changed";
            }
            else
            {
                // Reached only when the text box is exactly empty; nothing is saved and Form1.hash
                // keeps its previous value.
                MessageBox.Show("Please fill all the feilds.", "Feild(s) Empty", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void btn_ques_Click(object sender, EventArgs e)
        {
            Process.Start("https://en.wikipedia.org/wiki/Cryptographic_hash_function");
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Creates every child control, sets its look and position, and attaches the three click
        /// handlers. SuspendLayout at the start and ResumeLayout/PerformLayout at the end batch
        /// these property changes into one layout pass.
        /// </summary>
        private void InitializeComponent()
        {
            this.btn_ques = new BunifuFlatButton();
            this.btn_change = new BunifuFlatButton();
            this.txt_hash = new BunifuMaterialTextbox();
            this.reset_hash = new BunifuFlatButton();
            this.bunifuSeparator6 = new BunifuSeparator();
            this.label1 = new Label();
            this.bunifuSeparator5 = new BunifuSeparator();
            this.bunifuSeparator3 = new BunifuSeparator();
            this.bunifuSeparator2 = new BunifuSeparator();
            this.bunifuSeparator1 = new BunifuSeparator();
            base.SuspendLayout();
            btn_ques.TextFont = new Font("Microsoft Sans Serif", 9.75f, FontStyle.Regular, GraphicsUnit.Point, 0);
            btn_ques.Location = new Point(15, 237);
            btn_ques.Name = "btn_ques";
            btn_ques.Size = new Size(534, 41);
            btn_ques.TabIndex = 28;
            btn_ques.Text = "What is Encryption Hash";
            btn_ques.Activecolor = Color.FromArgb(64, 64, 64);
            btn_ques.BackColor = Color.FromArgb(40, 40, 40);
            btn_ques.BackgroundImageLayout = ImageLayout.Stretch;
            btn_ques.BorderRadius = 7;
            btn_ques.ButtonText = "What is Encryption Hash";
            btn_ques.Cursor = Cursors.Hand;
            btn_ques.DisabledColor = Color.Gray;
            btn_ques.Iconcolor = Color.Transparent;
            btn_ques.Iconimage = null;
            btn_ques.Iconimage_right = null;
            btn_ques.Iconimage_right_Selected = null;
            btn_ques.Iconimage_Selected = null;
            btn_ques.IconMarginLeft = 0;
            btn_ques.IconMarginRight = 0;
            btn_ques.IconRightVisible = true;
            btn_ques.IconRightZoom = 0.0;
            btn_ques.IconVisible = true;
            btn_ques.IconZoom = 90.0;
            btn_ques.IsTab = false;
            btn_ques.Normalcolor = Color.FromArgb(40, 40, 40);
            btn_ques.OnHovercolor = Color.FromArgb(64, 64, 64);
            btn_ques.OnHoverTextColor = Color.White;
            btn_ques.selected = false;
            btn_ques.TextAlign = ContentAlignment.MiddleCenter;
            btn_ques.Textcolor = Color.White;
            btn_ques.Click += new EventHandler(this.btn_ques_Click);
            btn_change.TextFont = new Font("Microsoft Sans Serif", 9.75f, FontStyle.Regular, GraphicsUnit.Point, 0);
            btn_change.Location = new Point(446, 104);
            btn_change.Name = "btn_change";
            btn_change.Size = new Size(84, 41);
            btn_change.TabIndex = 22;
            btn_change.Text = "Change";
            btn_change.Activecolor = Color.FromArgb(64, 64, 64);
            btn_change.BackColor = Color.FromArgb(40, 40, 40);
            btn_change.BackgroundImageLayout = ImageLayout.Stretch;
            btn_change.BorderRadius = 7;
            btn_change.ButtonText = "Change";
            btn_change.Cursor = Cursors.Hand;
            btn_change.DisabledColor = Color.Gray;
            btn_change.Iconcolor = Color.Transparent;
            btn_change.Iconimage = null;
            btn_change.Iconimage_right = null;
            btn_change.Iconimage_right_Selected = null;
            btn_change.Iconimage_Selected = null;
            btn_change.IconMarginLeft = 0;
            btn_change.IconMarginRight = 0;
            btn_change.IconRightVisible = true;
            btn_change.IconRightZoom = 0.0;
            btn_change.IconVisible = true;
            btn_change.IconZoom = 90.0;
            btn_change.IsTab = false;
            btn_change.Normalcolor = Color.FromArgb(40, 40, 40);
            btn_change.OnHovercolor = Color.FromArgb(64, 64, 64);
            btn_change.OnHoverTextColor = Color.White;
            btn_change.selected = false;
            btn_change.TextAlign = ContentAlignment.MiddleCenter;
            btn_change.Textcolor = Color.White;
            btn_change.Click += new EventHandler(this.btn_change_Click);
            this.txt_hash.Cursor = Cursors.IBeam;
            this.txt_hash.Font = new Font("Century Gothic", 9.75f);
            this.txt_hash.ForeColor = Color.FromArgb(40, 40, 40);
            this.txt_hash.HintForeColor = Color.Empty;
            this.txt_hash.HintText = "Encryption Hash";
            this.txt_hash.isPassword = false;
            this.txt_hash.LineFocusedColor = Color.FromArgb(40, 40, 40);
            this.txt_hash.LineIdleColor = Color.Gray;
            this.txt_hash.LineMouseHoverColor = Color.FromArgb(40, 40, 40);
            this.txt_hash.LineThickness = 3;
            this.txt_hash.Location = new Point(34, 101);
            this.txt_hash.Margin = new Padding(4);
            this.txt_hash.Name = "txt_hash";
            this.txt_hash.Size = new Size(398, 44);
            this.txt_hash.TabIndex = 19;
            this.txt_hash.TextAlign = HorizontalAlignment.Left;
            reset_hash.TextFont = new Font("Microsoft Sans Serif", 9.75f, FontStyle.Regular, GraphicsUnit.Point, 0);
            reset_hash.Location = new Point(15, 190);
            reset_hash.Name = "reset_hash";
            reset_hash.Size = new Size(534, 41);
            reset_hash.TabIndex = 23;
            reset_hash.Text = "Reset Encryption Hash";
            reset_hash.Activecolor = Color.FromArgb(64, 64, 64);
            reset_hash.BackColor = Color.FromArgb(40, 40, 40);
            reset_hash.BackgroundImageLayout = ImageLayout.Stretch;
            reset_hash.BorderRadius = 7;
            reset_hash.ButtonText = "Reset Encryption Hash";
            reset_hash.Cursor = Cursors.Hand;
            reset_hash.DisabledColor = Color.Gray;
            reset_hash.Iconcolor = Color.Transparent;
            reset_hash.Iconimage = null;
            reset_hash.Iconimage_right = null;
            reset_hash.Iconimage_right_Selected = null;
            reset_hash.Iconimage_Selected = null;
            reset_hash.IconMarginLeft = 0;
            reset_hash.IconMarginRight = 0;
            reset_hash.IconRightVisible = true;
            reset_hash.IconRightZoom = 0.0;
            reset_hash.IconVisible = true;
            reset_hash.IconZoom = 90.0;
            reset_hash.IsTab = false;
            reset_hash.Normalcolor = Color.FromArgb(40, 40, 40);
            reset_hash.OnHovercolor = Color.FromArgb(64, 64, 64);
            reset_hash.OnHoverTextColor = Color.White;
            reset_hash.selected = false;
            reset_hash.TextAlign = ContentAlignment.MiddleCenter;
            reset_hash.Textcolor = Color.White;
            reset_hash.Click += new EventHandler(this.reset_hash_Click);
            this.bunifuSeparator6.BackColor = Color.Transparent;
            this.bunifuSeparator6.LineColor = Color.FromArgb(105, 105, 105);
            this.bunifuSeparator6.LineThickness = 1;
            this.bunifuSeparator6.Location = new Point(16, 71);
            this.bunifuSeparator6.Name = "bunifuSeparator6";
            this.bunifuSeparator6.Size = new Size(15, 10);
            this.bunifuSeparator6.TabIndex = 57;
            this.bunifuSeparator6.Transparency = 255;
            this.bunifuSeparator6.Vertical = false;
            this.label1.AutoSize = true;
            this.label1.Font = new Font("Century Gothic", 15.75f, FontStyle.Bold, GraphicsUnit.Point, 0);
            this.label1.ForeColor = Color.FromArgb(40, 40, 40);
            this.label1.Location = new Point(29, 63);
            this.label1.Name = "label1";
            this.label1.Size = new Size(264, 25);
            this.label1.TabIndex = 52;
            this.label1.Text = "Change Encryption Hash";
            this.bunifuSeparator5.BackColor = Color.Transparent;
            this.bunifuSeparator5.LineColor = Color.FromArgb(105, 105, 105);
            this.bunifuSeparator5.LineThickness = 1;
            this.bunifuSeparator5.Location = new Point(10, 76);
            this.bunifuSeparator5.Name = "bunifuSeparator5";
            this.bunifuSeparator5.Size = new Size(10, 95);
            this.bunifuSeparator5.TabIndex = 56;
            this.bunifuSeparator5.Transparency = 255;
            this.bunifuSeparator5.Vertical = true;
            this.bunifuSeparator3.BackColor = Color.Transparent;
            this.bunifuSeparator3.LineColor = Color.FromArgb(105, 105, 105);
            this.bunifuSeparator3.LineThickness = 1;
            this.bunifuSeparator3.Location = new Point(16, 165);
            this.bunifuSeparator3.Name = "bunifuSeparator3";
            this.bunifuSeparator3.Size = new Size(534, 10);
            this.bunifuSeparator3.TabIndex = 55;
            this.bunifuSeparator3.Transparency = 255;
            this.bunifuSeparator3.Vertical = false;
            this.bunifuSeparator2.BackColor = Color.Transparent;
            this.bunifuSeparator2.LineColor = Color.FromArgb(105, 105, 105);
            this.bunifuSeparator2.LineThickness = 1;
            this.bunifuSeparator2.Location = new Point(536, 77);
            this.bunifuSeparator2.Name = "bunifuSeparator2";
            this.bunifuSeparator2.Size = new Size(28, 94);
            this.bunifuSeparator2.TabIndex = 54;
            this.bunifuSeparator2.Transparency = 255;
            this.bunifuSeparator2.Vertical = true;
            this.bunifuSeparator1.BackColor = Color.Transparent;
            this.bunifuSeparator1.LineColor = Color.FromArgb(105, 105, 105);
            this.bunifuSeparator1.LineThickness = 1;
            this.bunifuSeparator1.Location = new Point(294, 59);
            this.bunifuSeparator1.Name = "bunifuSeparator1";
            this.bunifuSeparator1.Size = new Size(257, 35);
            this.bunifuSeparator1.TabIndex = 53;
            this.bunifuSeparator1.Transparency = 255;
            this.bunifuSeparator1.Vertical = false;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.Controls.Add(this.bunifuSeparator6);
            base.Controls.Add(this.bunifuSeparator3);
            base.Controls.Add(this.bunifuSeparator5);
            base.Controls.Add(this.label1);
            base.Controls.Add(this.bunifuSeparator2);
            base.Controls.Add(this.bunifuSeparator1);
            base.Controls.Add(this.btn_change);
            base.Controls.Add(this.reset_hash);
            base.Controls.Add(this.txt_hash);
            base.Controls.Add(this.btn_ques);
            base.Name = "hash_change";
            base.Size = new Size(574, 291);
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        private void reset_hash_Click(object sender, EventArgs e)
        {
            // The setting goes back to its default, and Form1.hash takes the same value, or the two
            // would disagree until restart.
            Properties.Settings.Default.Reset();
            // Reset restores every property of Settings.Default to its default, not only hash;
            // Save then persists those defaults.
            Properties.Settings.Default.Save();
            // Read after Reset so Form1.hash receives the default rather than the old value.
            Form1.hash = Properties.Settings.Default.hash;
            this.reset_hash.Text = "Done!!";
        }
    }
}
