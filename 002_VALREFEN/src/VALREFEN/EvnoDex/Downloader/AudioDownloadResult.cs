using System;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// How a download ended; Exception is set when it failed or was cancelled.
    /// </summary>
    public class AudioDownloadResult
    {
        internal AudioDownloadResult(AudioProgram program, Exception exception)
        {
            Program = program;
            Exception = exception;
        }

        public AudioProgram Program { get; private set; }

        public bool Success
        {
            get { return Exception == null; }
        }

        public Exception Exception { get; private set; }
    }
}
