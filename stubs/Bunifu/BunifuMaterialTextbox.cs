// Stands in for the Bunifu UI library's material text box: a borderless text box over a line
// whose colour follows focus and the mouse.
namespace Bunifu.Framework.UI
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;

    public class BunifuMaterialTextbox : UserControl
    {
        private readonly TextBox box = new TextBox { BorderStyle = BorderStyle.None, Dock = DockStyle.Top };
        private bool hover;

        public BunifuMaterialTextbox()
        {
            this.Controls.Add(this.box);
            this.box.TextChanged += (sender, e) => this.OnTextChanged(e);
            this.box.GotFocus += (sender, e) => this.Invalidate();
            this.box.LostFocus += (sender, e) => this.Invalidate();
            this.box.MouseEnter += (sender, e) => this.OnMouseEnter(e);
            this.box.MouseLeave += (sender, e) => this.OnMouseLeave(e);
        }

        public override string Text { get { return this.box.Text; } set { this.box.Text = value; } }

        public HorizontalAlignment TextAlign { get { return this.box.TextAlign; } set { this.box.TextAlign = value; } }

        public bool isPassword { get { return this.box.UseSystemPasswordChar; } set { this.box.UseSystemPasswordChar = value; } }

        /// <summary>
        /// HintText and HintForeColor are only stored here: this stub never draws the hint in an
        /// empty box, unlike Bunifu, which shows it.
        /// </summary>
        public string HintText { get; set; }

        public Color HintForeColor { get; set; }

        public Color LineFocusedColor { get; set; }

        public Color LineIdleColor { get; set; }

        public Color LineMouseHoverColor { get; set; }

        public int LineThickness { get; set; }

        protected override void OnMouseEnter(EventArgs e)
        {
            this.hover = true;
            this.Invalidate();
            base.OnMouseEnter(e);
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            this.hover = false;
            this.Invalidate();
            base.OnMouseLeave(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Color line = this.box.Focused ? this.LineFocusedColor : this.hover ? this.LineMouseHoverColor : this.LineIdleColor;
            using (SolidBrush brush = new SolidBrush(line))
            {
                e.Graphics.FillRectangle(brush, 0, this.Height - this.LineThickness, this.Width, this.LineThickness);
            }
        }
    }
}
