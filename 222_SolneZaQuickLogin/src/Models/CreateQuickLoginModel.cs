/*
 * Input for creating a quick login; the expiry defaults to 60*60*24 = 86400 seconds, which is one
 * day.
 */
using System;

namespace SolneZa.QuickLogin.Models 
{ 
    [Serializable]
    public class CreateQuickLoginModel
    {
        public int UserId { get; set; }

        public string RedirectUrl { get; set; } = "/";

        public long ExpiresInSeconds { get; set; } = (60 * 60 * 24);
    }
} 
