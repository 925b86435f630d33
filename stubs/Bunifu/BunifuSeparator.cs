// Stands in for the Bunifu UI library's separator: a control that draws one horizontal or
// vertical line through its middle.
namespace Bunifu.Framework.UI
{
    using System.Drawing;
    using System.Windows.Forms;

    public class BunifuSeparator : UserControl
    {
        public Color LineColor { get; set; }

        public int LineThickness { get; set; }

        public int Transparency { get; set; }

        public bool Vertical { get; set; }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            using (Pen pen = new Pen(Color.FromArgb(this.Transparency, this.LineColor), this.LineThickness))
            {
                if (this.Vertical)
                {
                    e.Graphics.DrawLine(pen, this.Width / 2, 0, this.Width / 2, this.Height);
                }
                else
                {
                    e.Graphics.DrawLine(pen, 0, this.Height / 2, this.Width, this.Height / 2);
                }
            }
        }
    }
}
