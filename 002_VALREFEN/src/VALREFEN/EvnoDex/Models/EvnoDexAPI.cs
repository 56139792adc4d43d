using System;
using System.Configuration;
using System.Net;
using System.Text;
using Newtonsoft.Json;

namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// The EvnoDex service client. Each call is an HTTP GET of [base][method]?username=..&amp;password=..
    /// that answers JSON or, for audio, a segment's bytes. The base address is the EvnoDexApiUrl app
    /// setting.
    /// </summary>
    public static class EvnoDexAPI
    {
        public static class Credentials
        {
            internal static string Username = string.Empty;
            internal static string Password = string.Empty;

            public static void SetUsernameAndPassword(string username, string password)
            {
                Username = username;
                Password = password;
            }
        }

        public static APISupportInfo GetSupportInfo()
        {
            return Get<APISupportInfo>("support");
        }

        public static APIVersionInfo GetLatestVersion()
        {
            return Get<APIVersionInfo>("version");
        }

        public static APIProgram[] GetPrograms()
        {
            return Get<APIProgram[]>("programs");
        }

        /// <summary>
        /// Segments are numbered from 0 in the order of the program's audio list.
        /// </summary>
        public static byte[] GetAudioSegment(string programGuid, int segment)
        {
            return Call("audio", "&program=" + Uri.EscapeDataString(programGuid) + "&segment=" + segment);
        }

        private static T Get<T>(string method)
        {
            return JsonConvert.DeserializeObject<T>(Encoding.UTF8.GetString(Call(method, string.Empty)));
        }

        /// <summary>
        /// A failed call is thrown again with a message that names the call, so the log tells which
        /// request failed and why (the service answers 401 for a wrong username or password).
        /// </summary>
        private static byte[] Call(string method, string query)
        {
            string url = ConfigurationManager.AppSettings["EvnoDexApiUrl"] + method +
                "?username=" + Uri.EscapeDataString(Credentials.Username) +
                "&password=" + Uri.EscapeDataString(Credentials.Password) + query;
            using (WebClient client = new WebClient())
            {
                try
                {
                    return client.DownloadData(url);
                }
                catch (WebException ex)
                {
                    throw new WebException(string.Format("The EvnoDex {0} request failed: {1}", method, ex.Message), ex);
                }
            }
        }
    }
}
