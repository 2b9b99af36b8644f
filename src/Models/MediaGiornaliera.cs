/*
 * Holds one day's averaged readings and the number of readings behind them, built by grouping in
 * the view model.
 */
using System;

namespace Meteo.Models
{
    public class MediaGiornaliera
    {
        public DateTime Giorno { get; set; }
        public double MediaTemperatura { get; set; }
        public double MediaUmidita { get; set; }
        public double MediaPressione { get; set; }

        public int Count { get; set; }
    }
}
