/*
 * Stores single-use login tokens in the tc_quick_login table, keeping each token encrypted and its
 * expiry in UTC. GenerateToken saves a row for a user whose type is no higher than the current
 * user's, and returns the plaintext token to the caller. GetByToken finds a row by encrypting the
 * token it is given. It returns the row only while the user is Active and the expiry has not
 * passed, and deletes the row otherwise. GetByToken turns on the shared static
 * GlobalSkipSecurityCheck flag for its query and clears it again in a finally block.
 */
using System;
using System.Linq;
using SolneZa.Interfaces.Database;
using SolneZa.Interfaces.Logging;
using SolneZa.SDK;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Security;

namespace SolneZa.QuickLogin.Objects
{
    public class QuickLogin : ObjectBase
    {
        public QuickLogin()
        {
            TableName = "tc_quick_login";
            KeyColumns = new[] { "id" };
            SetValue("id", -1);

            UseApplicationDataField = false;
        }

        #region Properties

        public int Id
        {
            get => GetIntegerValue("id");
            set => SetValue("id", value);
        }

        public int UserId
        {
            get => GetIntegerValue("userid");
            set => SetValue("userid", value);
        }

        public User User => new User(UserId);

	    public string Token
        {
            // Values set through this property are encrypted before storage and decrypted on read,
            // so the column holds the encrypted form.
            get => Encryption.DecryptString128Bit(GetStringValue("token"));
	        set => SetValue("token", Encryption.EncryptString128Bit(value));
	    }
	    
	    public string RedirectUrl
	    {
            // A null column falls back to "/", so the redirect target is never null.
            get => GetStringValue("redirecturl") ?? "/";
	        set => SetValue("redirecturl", value);
	    }

        public DateTime Expires
        {
            get => GetDateTimeValue("expires");
            set => SetValue("expires", value);
        }

        /// <summary>
        /// Both conditions must hold. For example, a token saved at 10:00 UTC with the default
        /// 86400 seconds stops being valid at 10:00 UTC the next day, or earlier if the user leaves
        /// Active status.
        /// </summary>
        public bool IsValid => new User(UserId).Status == UserStatus.Active && DateTime.UtcNow < Expires;

        #endregion


        #region Methods


        public static QuickLogin GetByToken(string token)
        {
            try
            {
                GlobalSkipSecurityCheck = true;
                // A match on the encrypted form works only if EncryptString128Bit gives the same
                // output for the same input every time.
                var whereList = new WhereList("token", Encryption.EncryptString128Bit(token));

                var obj = new QuickLogin().GetObjectList(whereList).Cast<QuickLogin>().FirstOrDefault();
                if (obj != null)
                {
                    if (obj.IsValid)
                    {
                        return obj;
                    }

                    LogManager.Write($"Removing invalid quick login for user {obj.UserId}", LogType.Warning);
                    // Invalid rows are deleted when they are looked up, so callers get null for
                    // both unknown and expired tokens.
                    obj.Delete();
                }
            }
            finally
            {
                // The reset sits in finally so that an exception in the query or the delete does
                // not leave security checks skipped for other code.
                GlobalSkipSecurityCheck = false;
            }
            return null;
        }


	    public static Models.QuickLoginResponseModel GenerateToken(Models.CreateQuickLoginModel model)
	    {
            var date = DateTime.UtcNow.AddSeconds(model.ExpiresInSeconds);
	        var admin = Session.GetCurrentUser();
	        var user = new User(model.UserId);
	        // Throws when the target's user type is higher than the current user's; equal types
	        // are allowed.
	        if (admin.UserType < user.UserType)
	        {
	            throw new SolneZa.SDK.Security.SecurityException("You cannot create a quick login for a user with a higher user type.");
	        }

			var token = Guid.NewGuid().ToString();
            var qlogin = new QuickLogin { UserId = model.UserId, Expires = date, Token = token, RedirectUrl = model.RedirectUrl };
	        qlogin.GenerateKey();
	        qlogin.Save();

	        // The plaintext token exists only in this response; the table keeps just the encrypted
	        // value.
	        return new Models.QuickLoginResponseModel
	        {
	            UserId = model.UserId,
                Token = token,
                Expires = date
	        };
	    }

        #endregion

    }
}    
