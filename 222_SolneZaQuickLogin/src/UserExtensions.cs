/*
 * Creates login tokens for a given user and provides a static MVC handler that exchanges a token
 * for a forms-authentication session. LoginWithToken rejects banned IPs and looks the token up
 * through QuickLogin.GetByToken. It then issues a persistent auth cookie whose ticket expires with
 * the token, deletes the token so it works only once, clears the user's cached navigation and
 * records the IP's successful login. Each failure path redirects to /?failedQuickLogin=true.
 */
using System;
using System.Globalization;
using System.Web;
using System.Web.Mvc;
using System.Web.Security;
using SolneZa.QuickLogin.Models;
using SolneZa.QuickLogin.Objects;
using SolneZa.SDK;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Security;
using SolneZa.SDK.Web.MVC;
using Utility = SolneZa.SDK.Utility;

namespace SolneZa.QuickLogin
{
    public class UserExtensions
    {


        public QuickLoginResponseModel ApiCreateLoginToken(User user, CreateQuickLoginModel model)
        {
            // Overwrites any UserId already in the model, so the token is always for the user
            // passed in; GenerateToken still checks user types against the current user.
            model.UserId = user.UserId;
            return Objects.QuickLogin.GenerateToken(model);
        }


        public static RedirectResult LoginWithToken(string pathArg)
        {
            // Banned IPs are turned away before any token lookup, and no further failed attempt is
            // recorded for them.
            if (Network.IsBannedIp(Utility.GetWebClientIp()))
            {
                LogManager.WriteToLog("Banned", Utility.GetWebClientIp() + " attempted to login is banned", true, "QuickLogin");
                return new RedirectResult("/?failedQuickLogin=true");
            }

            var tokenSearch = Objects.QuickLogin.GetByToken(pathArg);
            if(tokenSearch == null)
            {
                // A null result covers both unknown tokens and tokens that GetByToken has just
                // deleted as expired or belonging to an inactive user.
                TriggerFailedAttempt();
                LogManager.WriteToLog("Failure", Utility.GetWebClientIp() + " attempted to login but used an invalid or expired token", true, "QuickLogin");
                return new RedirectResult("/?failedQuickLogin=true");
            }

            try
            {
                // The flag is cleared in the finally block on every exit, including the successful
                // return.
                ObjectBase.GlobalSkipSecurityCheck = true;

                if (tokenSearch.User != null)
                {
                    // Load our authentication cookies
                    var authCookie = FormsAuthentication.GetAuthCookie(tokenSearch.User.UserId.ToString(), true);
                    // The custom ticket data carries the user's last login date in invariant
                    // culture, the last login IP, the cookie key custom field and the user id.
                    var userData = new SDK.Session.FormsAuthenticationCookieData { ["lastlogdate"] = tokenSearch.User.LastLoginUtc.ToString(CultureInfo.InvariantCulture), ["lastlogip"] = tokenSearch.User.LastLoginIp, ["userkey"] = tokenSearch.User.CustomFields["__TCA:COOKIE_KEY"].ToString(), ["userid"] = tokenSearch.User.UserId.ToString() };
                    var decryptedData = FormsAuthentication.Decrypt(authCookie.Value);
                    if (decryptedData != null)
                    {
                        // Rebuilds the ticket so that it is issued now and expires at the token's
                        // expiry. For example, a token with two hours left gives a persistent
                        // cookie valid for about two hours.
                        var updatedOld = new FormsAuthenticationTicket(decryptedData.Version, decryptedData.Name, DateTime.UtcNow, tokenSearch.Expires, true, userData.ToString());
                        authCookie.Value = FormsAuthentication.Encrypt(updatedOld);
                    }

                    // Send auth cookie to client
                    HttpContext.Current.Response.Cookies.Add(authCookie);
                    // Deleting the token after the cookie has been added makes it single-use.
                    tokenSearch.Delete();

                    // Update internal cache
                    Cache.DeleteValueFromCache($"__SECURITY:Navigation_{tokenSearch.User.UserId}_{tokenSearch.User.CreatedOn.ToString().Replace(":", "-")}");

                    // Recorded against the client IP, pairing with the RegisterInvalidLogin calls
                    // made on the failure paths.
                    Network.RegisterValidLogin(Utility.GetWebClientIp());
                    LogManager.WriteToLog("Success", $"{Utility.GetWebClientIp()} successfully logged into user {tokenSearch.UserId}", true, "QuickLogin");
                    return new RedirectResult(tokenSearch.RedirectUrl);
                }
            }
            finally
            {
                ObjectBase.GlobalSkipSecurityCheck = false;
            }

            // Reached only when the linked user is null; by this point the finally block has
            // already reset the flag.
            TriggerFailedAttempt();
            LogManager.WriteToLog("Failure", Utility.GetWebClientIp() + " attempted to login but the user the token is linked to cannot be found", true, "QuickLogin");
            return new RedirectResult("/?failedQuickLogin=true");

        }

        /// <summary>
        /// Used by both token failure paths to count the attempt against the current client IP.
        /// </summary>
        private static void TriggerFailedAttempt()
        {
            Network.RegisterInvalidLogin(Utility.GetWebClientIp());
        }


    }
}
