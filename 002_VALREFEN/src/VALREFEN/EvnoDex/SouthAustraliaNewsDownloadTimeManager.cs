using VALREFEN.EvnoDex.Downloader;

namespace VALREFEN.EvnoDex
{
    /// <summary>
    /// South Australian news is downloaded on the whole hours of Adelaide time, which fall on the half
    /// hour UTC.
    /// </summary>
    public class SouthAustraliaNewsDownloadTimeManager : DownloadTimeManager
    {
        public SouthAustraliaNewsDownloadTimeManager() : base("Cen. Australia Standard Time", "Australia/Adelaide")
        {
        }
    }
}
