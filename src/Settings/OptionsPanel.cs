using System.Drawing;
using System.Windows.Forms;

namespace Meteo.Settings
{
    /// <summary>
    /// Base of the option panels that MeteoForm shows: the category and title of a panel, and
    /// the size it was drawn at.
    /// </summary>
    public class OptionsPanel : UserControl
    {
        public string CategoryPath { get; set; }
        public string DisplayName { get; set; }
        public int HeightChange { get; set; }
        public int WidthChange { get; set; }

        public OptionsPanel()
        {
            // The panels were drawn at AutoScaleDimensions 16 x 31: a font of that size keeps
            // them at the size they were drawn at (19.25 pt measures 16 x 31 under Mono).
            Font = new Font("Microsoft Sans Serif", 19.25F);
        }
    }
}
