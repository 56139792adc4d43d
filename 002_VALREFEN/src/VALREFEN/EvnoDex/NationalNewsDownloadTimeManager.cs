using VALREFEN.EvnoDex.Downloader;

namespace VALREFEN.EvnoDex
{
    /// <summary>
    /// National news is downloaded on the whole hours of Australian Eastern time.
    /// </summary>
    public class NationalNewsDownloadTimeManager : DownloadTimeManager
    {
        public NationalNewsDownloadTimeManager() : base("AUS Eastern Standard Time", "Australia/Sydney")
        {
        }
    }
}
