/*
 * Entity for one reading: timestamp, humidity, temperature and pressure, plus optional creation
 * and update times.
 */
using System;

namespace Meteo.Models;

public partial class Temp
{
    public long Id { get; set; }

    public DateTime Dataora { get; set; }

    public double Umidita { get; set; }

    public double Temperatura { get; set; }

    public double Pressione { get; set; }

    public DateTime? CreatedAt { get; set; }

    public DateTime? UpdatedAt { get; set; }
}
