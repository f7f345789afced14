// Stand-in for the run-time of the 17 hidden method bodies in 221_SolneZaMonitorLib/src/Monitor.vb.
// Those bodies only hand a token and their arguments to an interpreter that runs a code stream; the
// code stream is not in the source. This stand-in decodes and interprets nothing: every hidden body
// that is called throws NotSupportedException, naming its token.
using System;
using System.IO;

public static class CodeVirtualizer
{
    public static Interpreter GetInterpreter()
    {
        return new Interpreter();
    }

    /// <summary>The code stream is not in the source, so this is an empty stream.</summary>
    public static Stream GetCodeStream()
    {
        return Stream.Null;
    }

    public class Interpreter
    {
        public void Execute(Stream codeStream, string token, object[] args)
        {
            throw Hidden(token);
        }

        public object Evaluate(Stream codeStream, string token, object[] args)
        {
            throw Hidden(token);
        }

        private static NotSupportedException Hidden(string token)
        {
            return new NotSupportedException(
                "This method body is hidden (virtualized code, token \"" + token + "\"): its code stream is not in the source, so it cannot run.");
        }
    }
}
