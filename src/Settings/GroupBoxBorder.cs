/*
 * Draws a group box with a coloured border and either a painted caption or a check box standing in
 * for it.
 */
using System.Drawing;
using System.Windows.Forms;

namespace Meteo.Settings
{
    /// <summary>
    /// A group box whose border is drawn in BorderColor; with CheckBox set, its caption is a
    /// check box whose state is CheckBoxChecked.
    /// </summary>
    public class GroupBoxBorder : GroupBox
    {
        /// <summary>
        /// Placed at (6, 0), where OnPaint draws the caption text, so it covers that spot.
        /// </summary>
        private readonly System.Windows.Forms.CheckBox caption = new() { AutoSize = true, Location = new Point(6, 0), Visible = false };

        public Color BorderColor { get; set; } = Color.Black;

        public bool CheckBox
        {
            get => caption.Visible;
            set { caption.Visible = value; Invalidate(); }
        }

        public bool CheckBoxChecked
        {
            get => caption.Checked;
            set => caption.Checked = value;
        }

        public GroupBoxBorder()
        {
            Controls.Add(caption);
        }

        protected override void OnTextChanged(System.EventArgs e)
        {
            // Keeps the check box label equal to the group box text.
            caption.Text = Text;
            base.OnTextChanged(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Size text = TextRenderer.MeasureText(Text, Font);
            using (var pen = new Pen(BorderColor))
                e.Graphics.DrawRectangle(pen, 0, text.Height / 2, Width - 1, Height - text.Height / 2 - 1);
            using (var back = new SolidBrush(BackColor))
                e.Graphics.FillRectangle(back, 6, 0, text.Width, text.Height);
            // With the check box shown, its own label is the caption, so drawing text again would
            // overlap it.
            if (!CheckBox)
                TextRenderer.DrawText(e.Graphics, Text, Font, new Point(6, 0), ForeColor);
        }
    }
}
