// Missing class of part 217 (declared nowhere in the source): the reply table FtpServer.ServerName
// builds, written from FtpSession's Reply calls.
using System.Collections;
using Weldatia.Net;

/// <summary>
/// Builds the table of reply lines an <see cref="FtpServer"/> sends, keyed by reply code.
/// FtpSession formats 227, 229 and 257 with one argument.
/// </summary>
internal static class ReplyStringTable
{
    internal static Hashtable Create(FtpServer server)
    {
        Hashtable replies = new Hashtable();
        replies[150] = "150 Opening data connection.";
        replies[200] = "200 Command okay.";
        replies[214] = "214 No help available.";
        replies[220] = "220 " + server.ServerName + " ready.";
        replies[221] = "221 Goodbye.";
        replies[226] = "226 Transfer complete.";
        replies[227] = "227 Entering Passive Mode ({0}).";
        replies[229] = "229 Entering Extended Passive Mode (|||{0}|)";
        replies[230] = "230 User logged in.";
        replies[250] = "250 Requested file action okay, completed.";
        replies[257] = "257 \"{0}\" is the current directory.";
        replies[331] = "331 User name okay, need password.";
        replies[350] = "350 Requested file action pending further information.";
        replies[421] = "421 Service not available, closing control connection.";
        replies[451] = "451 Requested action aborted: local error in processing.";
        replies[500] = "500 Syntax error, command unrecognized.";
        replies[501] = "501 Syntax error in parameters or arguments.";
        // 520 is what FtpSession sends when ClientLogin refuses; on the wire that is a 530.
        replies[520] = "530 Login incorrect.";
        replies[530] = "530 Not logged in.";
        replies[550] = "550 Requested action not taken: file unavailable.";
        replies[552] = "552 Requested file action aborted.";
        return replies;
    }
}
