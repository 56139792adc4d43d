/*
 * Runs a background worker that first replaces the program list from the service. It then loops:
 * it takes the next queued program, or else the earliest scheduled one whose time has come,
 * downloads it through that program's NewsDownloader and reschedules it, sleeping a second when
 * nothing is due. _WorkLock keeps refreshes and download steps from overlapping. _StatusLock makes
 * Stop and SetStatus agree, and a cancelled _Running token marks the downloader as stopped.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Linq;
using System.Threading;
using System.Threading.Tasks;
using VALREFEN.EvnoDex.Models;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// The engine that the main window drives. While it runs, a background worker refreshes the
    /// program list, then each second downloads the queued programs and those whose next download time
    /// has come. Events are raised on the thread that does the work, mostly the worker.
    /// </summary>
    public class AudioDownloader
    {
        public delegate void StatusChangedEventHandler(AudioDownloaderStatus status);
        public delegate void RefreshedProgramListEventHandler(int total);
        public delegate void DownloadStartedEventHandler(AudioProgram program);
        public delegate void DownloadProgressEventHandler(AudioDownloadOperation download);
        public delegate void DownloadFinishedEventHandler(AudioDownloadResult result);
        public delegate void ErrorOccurredEventHandler(string message);

        public event StatusChangedEventHandler StatusChanged;
        public event RefreshedProgramListEventHandler RefreshedProgramList;
        /// <summary>
        /// DownloadQueued is raised on the thread that calls Download or DownloadAll;
        /// DownloadStarted is raised on the worker after CurrentDownload is set.
        /// </summary>
        public event DownloadStartedEventHandler DownloadQueued;
        public event DownloadStartedEventHandler DownloadStarted;
        public event DownloadProgressEventHandler DownloadProgress;
        public event DownloadFinishedEventHandler DownloadFinished;
        public event ErrorOccurredEventHandler ErrorOccurred;

        /// <summary>
        /// A failed download is tried again this long after it failed.
        /// </summary>
        public static readonly TimeSpan RetryDelay = TimeSpan.FromSeconds(30);

        /// <summary>
        /// Held by Stop and SetStatus, so a worker cannot write a status between Stop's cancel and
        /// Stop's own write of Stopped.
        /// </summary>
        private readonly object _StatusLock = new object();
        /// <summary>
        /// Serialises refreshes and download steps between the worker and UpdateProgramListAsync.
        /// </summary>
        private readonly object _WorkLock = new object();
        /// <summary>
        /// Filled from any caller thread and drained only by the worker; queued programs go before
        /// scheduled ones.
        /// </summary>
        private readonly ConcurrentQueue<AudioProgram> _Queue = new ConcurrentQueue<AudioProgram>();
        private CancellationTokenSource _Running = new CancellationTokenSource();
        private AudioDownloaderStatus _Status = AudioDownloaderStatus.Stopped;
        private string _DownloadFolder;

        public AudioDownloader(string downloadFolder)
        {
            _DownloadFolder = downloadFolder;
            // Cancelling here makes a new downloader count as stopped, so the folder can be set,
            // and a refresh run before Start changes no status.
            _Running.Cancel();
            ProgramList = new AudioProgramList(new AudioProgram[0]);
        }

        public AudioDownloaderStatus Status
        {
            get { return _Status; }
        }

        public bool IsBusy
        {
            // Queued work counts even while idle, so a refresh is refused until the worker has
            // taken every queued program.
            get { return !_Queue.IsEmpty || _Status == AudioDownloaderStatus.RefreshingPrograms || _Status == AudioDownloaderStatus.DownloadingPrograms; }
        }

        public string DownloadFolder
        {
            get { return _DownloadFolder; }
            set
            {
                if (!_Running.IsCancellationRequested)
                {
                    throw new InvalidOperationException("The download folder cannot be changed while the downloader runs.");
                }
                _DownloadFolder = value;
            }
        }

        public AudioProgramList ProgramList { get; private set; }

        public AudioDownloadOperation CurrentDownload { get; private set; }

        public DateTime? LastProgramRefresh { get; private set; }

        public void Start()
        {
            // The token is captured before the task runs, so a later Start that replaces _Running
            // does not change this worker's token.
            CancellationTokenSource running = new CancellationTokenSource();
            _Running = running;
            Task.Run(() => Run(running.Token));
        }

        /// <summary>
        /// Does not wait for the worker: its events may need the caller's thread. The worker ends after
        /// its current step, and the status it sets from then on is ignored.
        /// </summary>
        public void Stop()
        {
            lock (_StatusLock)
            {
                // Cancelling and writing Stopped under the lock means any SetStatus that has not
                // yet taken the lock sees the cancel and returns.
                _Running.Cancel();
                _Status = AudioDownloaderStatus.Stopped;
            }
            StopDownloading();
            StatusChanged?.Invoke(AudioDownloaderStatus.Stopped);
        }

        public void StopDownloading()
        {
            AudioDownloadOperation download = CurrentDownload;
            if (download != null)
            {
                download.Cancellation.Cancel();
            }
        }

        /// <summary>
        /// The program whose next download time comes first, or null when none is scheduled.
        /// </summary>
        public AudioProgram GetNextScheduledProgram()
        {
            // Programs with no time (invalid ones, or those past their end) are dropped before
            // ordering; the list read is whichever one the last refresh stored.
            return ProgramList.Programs.Where(program => program.NextDownloadTimeUtc.HasValue).OrderBy(program => program.NextDownloadTimeUtc).FirstOrDefault();
        }

        /// <summary>
        /// Gives the number of programs, or -1 when the refresh failed and ErrorOccurred told why.
        /// </summary>
        public Task<int> UpdateProgramListAsync()
        {
            if (IsBusy)
            {
                throw new InvalidOperationException("The program list cannot be refreshed while the downloader is busy.");
            }
            // The token is read now, so a refresh started while stopped passes a cancelled token
            // and leaves the status untouched.
            CancellationToken running = _Running.Token;
            return Task.Run(() =>
            {
                lock (_WorkLock)
                {
                    return RefreshPrograms(running);
                }
            });
        }

        public void Download(IEnumerable<string> guids)
        {
            // Matches are queued in program-list order, not in the order of guids; a guid not in
            // the list queues nothing, and guids is enumerated once per program.
            foreach (AudioProgram program in ProgramList.Programs.Where(program => guids.Contains(program.Data.guid)))
            {
                Queue(program);
            }
        }

        public void DownloadAll()
        {
            foreach (AudioProgram program in ProgramList.Programs)
            {
                Queue(program);
            }
        }

        private void Queue(AudioProgram program)
        {
            _Queue.Enqueue(program);
            DownloadQueued?.Invoke(program);
        }

        private void Run(CancellationToken running)
        {
            lock (_WorkLock)
            {
                RefreshPrograms(running);
            }
            while (!running.IsCancellationRequested)
            {
                lock (_WorkLock)
                {
                    AudioProgram program;
                    if (!_Queue.TryDequeue(out program))
                    {
                        program = GetNextScheduledProgram();
                        // A scheduled program that is not yet due is left for a later pass; for
                        // example, one due at 10:00:30 and checked at 10:00:10 waits about twenty
                        // more one-second sleeps.
                        if (program != null && program.NextDownloadTimeUtc > DateTime.UtcNow)
                        {
                            program = null;
                        }
                    }
                    if (program != null)
                    {
                        DownloadProgram(program, running);
                        continue;
                    }
                }
                // The lock is released before waiting so UpdateProgramListAsync can run; a cancel
                // ends the wait early.
                running.WaitHandle.WaitOne(1000);
            }
        }

        private int RefreshPrograms(CancellationToken running)
        {
            SetStatus(AudioDownloaderStatus.RefreshingPrograms, running);
            try
            {
                // One instant is used for every program, so all are scheduled against the same
                // now.
                DateTime now = DateTime.UtcNow;
                // The list is swapped only after every program is built, so on failure the old
                // list stays; old programs' retry counts are not carried over, and programs still
                // queued keep their old objects.
                ProgramList = new AudioProgramList(EvnoDexAPI.GetPrograms().Select(data => new AudioProgram(data, now)).ToArray());
                LastProgramRefresh = DateTime.Now;
                RefreshedProgramList?.Invoke(ProgramList.Programs.Length);
                return ProgramList.Programs.Length;
            }
            catch (Exception ex)
            {
                ErrorOccurred?.Invoke("The program list could not be refreshed: " + ex.Message);
                return -1;
            }
            finally
            {
                SetStatus(AudioDownloaderStatus.IdleWait, running);
            }
        }

        /// <summary>
        /// A failure is retried after RetryDelay until the program's number of retries is used up; then,
        /// as after a success or a cancel, the count resets and the schedule goes on.
        /// </summary>
        private void DownloadProgram(AudioProgram program, CancellationToken running)
        {
            AudioDownloadOperation download = new AudioDownloadOperation(program);
            Exception error = null;
            // Set before DownloadStarted, so a handler that calls StopDownloading finds this
            // download.
            CurrentDownload = download;
            SetStatus(AudioDownloaderStatus.DownloadingPrograms, running);
            DownloadStarted?.Invoke(program);
            try
            {
                program.NewsDownloader.Download(download, _DownloadFolder, operation => DownloadProgress?.Invoke(operation));
            }
            catch (Exception ex)
            {
                error = ex;
            }
            CurrentDownload = null;
            // With numberOfRetries 2, the first two failures set AttemptedRetries to 1 and then 2,
            // each retried after RetryDelay; the third fails the test 2 < 2, so the count resets
            // and the normal schedule resumes. A cancel never retries.
            if (error != null && !(error is OperationCanceledException) && program.AttemptedRetries < program.Data.numberOfRetries)
            {
                program.AttemptedRetries++;
                // This replaces the scheduled time, so the worker picks the program up again once
                // RetryDelay has passed.
                program.NextDownloadTimeUtc = DateTime.UtcNow + RetryDelay;
            }
            else
            {
                program.AttemptedRetries = 0;
                program.ScheduleNextDownload(DateTime.UtcNow);
            }
            // Raised after the schedule is updated, so handlers see the new AttemptedRetries and
            // NextDownloadTimeUtc.
            DownloadFinished?.Invoke(new AudioDownloadResult(program, error));
            SetStatus(AudioDownloaderStatus.IdleWait, running);
        }

        /// <summary>
        /// After Stop the worker's status changes are dropped, so the status stays Stopped.
        /// </summary>
        private void SetStatus(AudioDownloaderStatus status, CancellationToken running)
        {
            lock (_StatusLock)
            {
                if (running.IsCancellationRequested)
                {
                    return;
                }
                _Status = status;
            }
            StatusChanged?.Invoke(status);
        }
    }
}
