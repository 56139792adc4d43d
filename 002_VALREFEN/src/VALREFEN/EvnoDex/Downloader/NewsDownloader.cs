using System;
using System.IO;
using VALREFEN.EvnoDex.Models;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// The download behaviour that the news downloaders share; each of them only chooses its schedule
    /// in Initialise, which runs first.
    /// </summary>
    public abstract class NewsDownloader
    {
        protected NewsDownloader()
        {
            Initialise();
        }

        protected abstract DownloadTimeManager DownloadTimeManager { get; }

        protected abstract void Initialise();

        public DateTime? GetNextDownloadTimeUtc(APIProgram program, DateTime nowUtc)
        {
            return DownloadTimeManager.GetNextDownloadTimeUtc(program.startDateUTC, program.endDateUTC, nowUtc);
        }

        /// <summary>
        /// Each segment is written to a temporary file first and then moved over the old one, so a
        /// failed download leaves no partial file under the segment's name. Cancelling stops it before
        /// the next segment.
        /// </summary>
        public void Download(AudioDownloadOperation operation, string downloadFolder, Action<AudioDownloadOperation> progress)
        {
            AudioProgram program = operation.Program;
            if (!program.IsValid)
            {
                throw new InvalidOperationException(program.Name + " has no usable audio segments.");
            }
            for (int segment = 0; segment < operation.SegmentCount; segment++)
            {
                operation.Cancellation.Token.ThrowIfCancellationRequested();
                string target = Path.Combine(downloadFolder, program.Segments[segment].filename);
                string temporary = target + ".tmp";
                File.WriteAllBytes(temporary, EvnoDexAPI.GetAudioSegment(program.Data.guid, segment));
                File.Delete(target);
                File.Move(temporary, target);
                operation.SegmentsDownloaded++;
                progress(operation);
            }
        }
    }
}
