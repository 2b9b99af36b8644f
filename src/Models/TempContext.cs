/*
 * Maps the temps table to Temp for Entity Framework Core, reading the connection details from the
 * saved DB settings each time a context is configured.
 */
using Meteo.Properties;
using Microsoft.EntityFrameworkCore;
using Npgsql;

namespace Meteo.Models;

/// <summary>The readings in the table temps of the database that the DB settings name.</summary>
public partial class TempContext : DbContext
{
    public DbSet<Temp> Temps { get; set; }

    protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        => optionsBuilder.UseNpgsql(new NpgsqlConnectionStringBuilder
        {
            Host = DB.Default.IPadress, Username = DB.Default.login, Database = DB.Default.database,
            Port = int.Parse(DB.Default.port), Password = DB.Default.password
        }.ConnectionString);

    protected override void OnModelCreating(ModelBuilder modelBuilder)
        => modelBuilder.Entity<Temp>(entity =>
        {
            // Each property is mapped to its lower-case column name in the existing table.
            entity.ToTable("temps");
            entity.Property(e => e.Id).HasColumnName("id");
            entity.Property(e => e.Dataora).HasColumnName("dataora");
            entity.Property(e => e.Umidita).HasColumnName("umidita");
            entity.Property(e => e.Temperatura).HasColumnName("temperatura");
            entity.Property(e => e.Pressione).HasColumnName("pressione");
            entity.Property(e => e.CreatedAt).HasColumnName("created_at");
            entity.Property(e => e.UpdatedAt).HasColumnName("updated_at");
        });
}
