/*
 * Loads readings through TempContext and exposes them to the view as observable collections plus
 * commands. AggiornaDati fills Dati newest first and copies it into DatiFiltrati. AggiornaMedia
 * groups all readings by calendar day into MediePerGiorno. FiltraPerData narrows DatiFiltrati
 * using only the rows that the last refresh held in memory. The constructor runs a full refresh,
 * so the collections are filled as soon as the object exists.
 */
using Meteo.Models;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Input;

namespace Meteo
{
    public class MainViewModel
    {
        public ObservableCollection<Temp> Dati { get; set; }
        public ICommand AggiornaCommand { get; }
        public ICommand AggiornaMediaCommand { get; }


        public ObservableCollection<MediaGiornaliera> MediePerGiorno { get; set; } = new();

        public double MediaTemperatura { get; set; }
        public double MediaUmidita { get; set; }
        public double MediaPressione { get; set; }

        public ICommand AggiornaTuttoCommand { get; }

        public ICommand FiltraPerDataCommand { get; }

        public ObservableCollection<Temp> DatiFiltrati { get; set; } = new();

        public DateTime? DataFiltro { get; set; } = DateTime.Today;

        public MainViewModel()
        {
            Dati = new ObservableCollection<Temp>();
            AggiornaCommand = new RelayCommand(AggiornaDati);
            AggiornaMediaCommand = new RelayCommand(AggiornaMedia);
            AggiornaTuttoCommand = new RelayCommand(AggiornaTutto);
            FiltraPerDataCommand = new RelayCommand(FiltraPerData);
            DataFiltro = DateTime.Today; // data di default
            AggiornaTutto();
        }

        private void AggiornaDati()
        {
            // A new context is opened for each refresh and disposed when the method returns.
            using var db = new TempContext();
            var lista = db.Temps
                          .OrderByDescending(t => t.Dataora)
                          .ToList();

            // Mutating the existing collection instead of assigning a new one lets bound views see
            // the change through collection notifications.
            Dati.Clear();
            foreach (var t in lista)
                Dati.Add(t);
     
            // Resets the filtered list to every loaded reading, discarding any date filter applied
            // earlier.
            DatiFiltrati.Clear();
            foreach (var t in Dati)
                DatiFiltrati.Add(t);
        }
        private void AggiornaMedia()
        {
            using var db = new TempContext();

            // Grouping runs in memory after ToList, keyed on Dataora.Date. For example, readings
            // at 09:00 and 18:00 on one day form a single entry with Count 2 and averaged values.
            // Days without readings get no entry.
            var lista = db.Temps
                   .ToList() // materializza la query SQL
                   .GroupBy(t => t.Dataora.Date) // raggruppa per giorno in memoria
                   .Select(g => new MediaGiornaliera
                   {
                       Giorno = g.Key,
                       MediaTemperatura = g.Average(t => t.Temperatura),
                       MediaUmidita = g.Average(t => t.Umidita),
                       MediaPressione = g.Average(t => t.Pressione),
                       Count = g.Count()
                   })
                   .OrderByDescending(m => m.Giorno)
                   .ToList();

            MediePerGiorno.Clear();
            foreach (var giorno in lista)
            {
                MediePerGiorno.Add(giorno);
            }
        }
        private void AggiornaTutto()
        {
            AggiornaDati();
            AggiornaMedia();
        }

        private void FiltraPerData()
        {
            // With no date selected, the filtered list is left unchanged.
            if (DataFiltro.HasValue)
            {
                var data = DataFiltro.Value.Date;
                // Comparing dates only means a chosen day matches every reading from midnight to
                // the end of that day.
                var filtrati = Dati.Where(d => d.Dataora.Date == data);
                DatiFiltrati.Clear();
                foreach (var d in filtrati)
                    DatiFiltrati.Add(d);
            }
        }
    }
}
