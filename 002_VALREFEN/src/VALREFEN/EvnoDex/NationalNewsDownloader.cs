/*
 * A news downloader whose timing is supplied by a national download-time manager that Initialise
 * creates.
 */
using VALREFEN.EvnoDex.Downloader;

namespace VALREFEN.EvnoDex
{
    public class NationalNewsDownloader : NewsDownloader
    {
        private DownloadTimeManager _DownloadTimeManager;

        public NationalNewsDownloader()
        {
        }
        protected override DownloadTimeManager DownloadTimeManager
        {
            get { return _DownloadTimeManager; }
        }

        /// <summary>
        /// Until this runs, _DownloadTimeManager is null, so the DownloadTimeManager property
        /// returns null.
        /// </summary>
        protected override void Initialise()
        {
            _DownloadTimeManager = new NationalNewsDownloadTimeManager();
        }
    }
}
