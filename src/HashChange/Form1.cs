namespace Encryptor
{
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// The program's main form. It hosts the hash_change panel, and its static hash is the copy
    /// of the saved setting that the running program uses.
    /// </summary>
    public class Form1 : Form
    {
        public static string hash = Properties.Settings.Default.hash;
        private hash_change hash_change1;

        public Form1()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.hash_change1 = new hash_change();
            base.SuspendLayout();
            this.hash_change1.Dock = DockStyle.Fill;
            this.hash_change1.Name = "hash_change1";
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(574, 291);
            base.Controls.Add(this.hash_change1);
            base.Name = "Form1";
            this.Text = "Encryption Hash";
            base.ResumeLayout(false);
        }
    }
}
