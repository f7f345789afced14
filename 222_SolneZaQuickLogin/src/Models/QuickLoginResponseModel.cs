/*
 * Result of creating a quick login: the user, the plaintext token and its UTC expiry.
 */
using System;

namespace SolneZa.QuickLogin.Models 
{ 
public class QuickLoginResponseModel 
{
    public int UserId { get; set; }
    public string Token { get; set; }
    public DateTime Expires { get; set; }
}
} 
