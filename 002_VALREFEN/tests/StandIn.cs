using System;
using System.IO;
using VALREFEN.EvnoDex.Models;

namespace VALREFEN.EvnoDex.Tests
{
    /// <summary>
    /// The stand-in service that the test command starts with the sample data in stubs/data. Tests
    /// that sign in to it share one collection, so they never run side by side.
    /// </summary>
    public static class StandIn
    {
        public const string Collection = "stand-in service";
        public const string UserName = "listener";

        public static readonly string DataFolder = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "data"));

        public static void SignIn()
        {
            EvnoDexAPI.Credentials.SetUsernameAndPassword(UserName, "news-desk");
        }

        public static string AudioFile(APIProgram program, int segment)
        {
            return Path.Combine(DataFolder, "audio", program.guid, program.audio[segment].filename);
        }
    }
}
