/*
 * States a downloader can report, from stopped to downloading programs.
 */
namespace VALREFEN.EvnoDex.Downloader
{
    public enum AudioDownloaderStatus
    {
        Stopped,
        IdleWait,
        RefreshingPrograms,
        DownloadingPrograms,
    }
}
