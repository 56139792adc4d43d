/*
 * A news downloader whose timing is supplied by a South Australian download-time manager that
 * Initialise creates.
 */
using VALREFEN.EvnoDex.Downloader;

namespace VALREFEN.EvnoDex
{
    public class SouthAustraliaNewsDownloader : NewsDownloader
    {
        private DownloadTimeManager _DownloadTimeManager;

        public SouthAustraliaNewsDownloader()
        {
        }
        protected override DownloadTimeManager DownloadTimeManager
        {
            get { return _DownloadTimeManager; }
        }

        /// <summary>
        /// Until this runs, _DownloadTimeManager stays null, so the DownloadTimeManager property
        /// returns null.
        /// </summary>
        protected override void Initialise()
        {
            _DownloadTimeManager = new SouthAustraliaNewsDownloadTimeManager();
        }
    }
}
