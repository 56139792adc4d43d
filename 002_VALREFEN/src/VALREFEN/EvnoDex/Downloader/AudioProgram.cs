/*
 * Wraps one service program with the downloader its region selects and its schedule state, which
 * is set on construction and set again by AudioDownloader after each download.
 */
using System;
using System.IO;
using System.Linq;
using VALREFEN.EvnoDex.Models;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// A program from the service with its schedule. A program that is not valid is never scheduled.
    /// </summary>
    public class AudioProgram
    {
        internal AudioProgram(APIProgram data, DateTime nowUtc)
        {
            Data = data;
            // Only the exact string "SA" picks the South Australian downloader; any other region,
            // null included, gets the national one.
            NewsDownloader = data.region == "SA" ? (NewsDownloader)new SouthAustraliaNewsDownloader() : new NationalNewsDownloader();
            ScheduleNextDownload(nowUtc);
        }

        public APIProgram Data { get; private set; }

        internal NewsDownloader NewsDownloader { get; private set; }

        public string Name
        {
            get { return Data.name; }
        }

        public APIAudioSegment[] Segments
        {
            get { return Data.audio ?? new APIAudioSegment[0]; }
        }

        public bool IsValid
        {
            get
            {
                // Valid means at least one segment, each non-null with a non-blank filename that
                // has no character the platform forbids in a file name, such as '/'.
                return Data.HasAudioSegments && Segments.All(segment => segment != null &&
                    !string.IsNullOrWhiteSpace(segment.filename) && segment.filename.IndexOfAny(Path.GetInvalidFileNameChars()) < 0);
            }
        }

        public DateTime? NextDownloadTimeUtc { get; internal set; }

        public int AttemptedRetries { get; internal set; }

        internal void ScheduleNextDownload(DateTime nowUtc)
        {
            NextDownloadTimeUtc = IsValid ? NewsDownloader.GetNextDownloadTimeUtc(Data, nowUtc) : null;
        }
    }
}
