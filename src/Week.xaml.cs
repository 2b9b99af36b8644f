/*
 * Code-behind that gives each control instance its own MainViewModel as data context, so creating
 * the control loads data immediately.
 */
using Microsoft.EntityFrameworkCore;
using System.Windows;
using System.Windows.Controls;
using Meteo.Models;

namespace Meteo
{
    /// <summary>
    /// Logica di interazione per Week.xaml
    /// </summary>
    public partial class Week : UserControl
    {
        public Week()
        {
            InitializeComponent();
            this.DataContext = new MainViewModel();  
        }
    }
}
