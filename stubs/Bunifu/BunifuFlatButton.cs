// Stands in for the Bunifu UI library's flat button: a Windows Forms button that shows its text
// in its own colours and takes its hover colours while the mouse is over it.
namespace Bunifu.Framework.UI
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;

    /// <summary>
    /// The icon properties and BorderRadius are only stored in this stub and nothing is drawn from
    /// them, unlike Bunifu, which shows the icon images and rounds the corners.
    /// </summary>
    public class BunifuFlatButton : Button
    {
        private Color normalcolor;
        private Color textcolor;
        private Color activecolor;
        private Color disabledColor;
        private bool isSelected;
        private bool hover;

        public BunifuFlatButton()
        {
            this.FlatStyle = FlatStyle.Flat;
            this.FlatAppearance.BorderSize = 0;
        }

        public string ButtonText { get { return this.Text; } set { this.Text = value; } }

        public Font TextFont { get { return this.Font; } set { this.Font = value; } }

        public Color Normalcolor { get { return this.normalcolor; } set { this.normalcolor = value; this.Recolour(); } }

        public Color Textcolor { get { return this.textcolor; } set { this.textcolor = value; this.Recolour(); } }

        public Color Activecolor { get { return this.activecolor; } set { this.activecolor = value; this.Recolour(); } }

        public Color DisabledColor { get { return this.disabledColor; } set { this.disabledColor = value; this.Recolour(); } }

        public bool selected { get { return this.isSelected; } set { this.isSelected = value; this.Recolour(); } }

        public Color OnHovercolor { get; set; }

        public Color OnHoverTextColor { get; set; }

        public int BorderRadius { get; set; }

        public bool IsTab { get; set; }

        public Color Iconcolor { get; set; }

        public Image Iconimage { get; set; }

        public Image Iconimage_right { get; set; }

        public Image Iconimage_right_Selected { get; set; }

        public Image Iconimage_Selected { get; set; }

        public int IconMarginLeft { get; set; }

        public int IconMarginRight { get; set; }

        public bool IconRightVisible { get; set; }

        public double IconRightZoom { get; set; }

        public bool IconVisible { get; set; }

        public double IconZoom { get; set; }

        protected override void OnMouseEnter(EventArgs e)
        {
            this.hover = true;
            this.Recolour();
            base.OnMouseEnter(e);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            this.hover = false;
            this.Recolour();
            base.OnMouseLeave(e);
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            this.Recolour();
            base.OnEnabledChanged(e);
        }

        private void Recolour()
        {
            this.BackColor = !this.Enabled ? this.disabledColor : this.hover ? this.OnHovercolor : this.isSelected ? this.activecolor : this.normalcolor;
            this.ForeColor = this.hover ? this.OnHoverTextColor : this.textcolor;
            this.FlatAppearance.MouseOverBackColor = this.BackColor;
        }
    }
}
