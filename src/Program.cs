/*
 * Starts the Windows Forms message loop with MeteoForm as main window.
 */
using System;
using System.Windows.Forms;

namespace Meteo
{
    static class Program
    {
        [STAThread]
        static void Main() => Application.Run(new MeteoForm());
    }
}
