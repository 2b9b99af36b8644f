/*
 * Loads the two check-box icons from the assembly's embedded resources once, at first use.
 */
using System.Drawing;

namespace Meteo.Properties
{
    /// <summary>The icons embedded from the Resources folder.</summary>
    internal static class Resources
    {
        internal static readonly Icon CheckedCBox = Load("CheckedCBox.ico");
        internal static readonly Icon UncheckedCBox = Load("UncheckedCBox.ico");

        /// <summary>
        /// The manifest name is the namespace prefix plus the file name; a mismatch yields no
        /// stream.
        /// </summary>
        private static Icon Load(string name) =>
            new(typeof(Resources).Assembly.GetManifestResourceStream("Meteo.Resources." + name));
    }
}
