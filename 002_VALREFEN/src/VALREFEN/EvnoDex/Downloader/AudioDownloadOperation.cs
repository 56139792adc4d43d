using System.Threading;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// One running download of a program, counting the segments written so far.
    /// </summary>
    public class AudioDownloadOperation
    {
        internal readonly CancellationTokenSource Cancellation = new CancellationTokenSource();

        internal AudioDownloadOperation(AudioProgram program)
        {
            Program = program;
        }

        public AudioProgram Program { get; private set; }

        public int SegmentCount
        {
            get { return Program.Segments.Length; }
        }

        public int SegmentsDownloaded { get; internal set; }
    }
}
