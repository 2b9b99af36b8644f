/*
 * Entity holding an email, a token string and an optional creation time.
 */
using System;

namespace Meteo.Models;

public partial class PasswordResetToken
{
    public string Email { get; set; } = null!;

    public string Token { get; set; } = null!;

    public DateTime? CreatedAt { get; set; }
}
