/*
 * Drives a real AudioDownloader against the StandIn service and records each event as "name: step"
 * text. The tests then check event order, the files written, retry scheduling, cancellation and
 * the folder rule. xUnit builds a new instance per test, so each test gets its own temporary
 * folder and downloader; Dispose stops the downloader and deletes the folder.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using VALREFEN.EvnoDex.Downloader;
using Xunit;

namespace VALREFEN.EvnoDex.Tests
{
    /// <summary>
    /// Shares StandIn's collection, so these tests never run beside EvnoDexAPITests, which sets a
    /// wrong password.
    /// </summary>
    [Collection(StandIn.Collection)]
    public class AudioDownloaderTests : IDisposable
    {
        private readonly string _Folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        private readonly AudioDownloader _Downloader;
        /// <summary>
        /// Concurrent because DownloadQueued fires on the test thread and the other events fire on
        /// the worker.
        /// </summary>
        private readonly ConcurrentQueue<string> _Events = new ConcurrentQueue<string>();
        private readonly BlockingCollection<AudioDownloadResult> _Finished = new BlockingCollection<AudioDownloadResult>();
        private readonly ManualResetEventSlim _Refreshed = new ManualResetEventSlim();

        public AudioDownloaderTests()
        {
            StandIn.SignIn();
            Directory.CreateDirectory(_Folder);
            _Downloader = new AudioDownloader(_Folder);
            // Subscribed before Start so the first refresh is not missed; a failed refresh never
            // sets it, and Start's wait then fails.
            _Downloader.RefreshedProgramList += total => _Refreshed.Set();
            _Downloader.DownloadQueued += program => _Events.Enqueue(program.Name + ": queued");
            _Downloader.DownloadStarted += program => _Events.Enqueue(program.Name + ": started");
            _Downloader.DownloadProgress += download => _Events.Enqueue(download.Program.Name + ": " + download.SegmentsDownloaded + " of " + download.SegmentCount);
            _Downloader.DownloadFinished += result =>
            {
                _Events.Enqueue(result.Program.Name + ": " + (result.Success ? "done" : "failed"));
                _Finished.Add(result);
            };
        }

        public void Dispose()
        {
            _Downloader.Stop();
            Directory.Delete(_Folder, true);
        }

        private AudioProgram[] Start()
        {
            _Downloader.Start();
            Assert.True(_Refreshed.Wait(TimeSpan.FromSeconds(20)));
            return _Downloader.ProgramList.Programs;
        }

        private AudioDownloadResult NextFinished(int seconds)
        {
            AudioDownloadResult result;
            Assert.True(_Finished.TryTake(out result, TimeSpan.FromSeconds(seconds)));
            return result;
        }

        private string[] EventsOf(AudioProgram program)
        {
            // The +2 skips the colon and space after the name.
            return _Events.Where(e => e.StartsWith(program.Name + ":")).Select(e => e.Substring(program.Name.Length + 2)).ToArray();
        }

        [Fact]
        public void DownloadAllWritesEverySegmentAndTellsEachStep()
        {
            AudioProgram[] programs = Start();

            _Downloader.DownloadAll();
            // The worker takes the queue in list order, so results arrive in program order.
            AudioDownloadResult[] results = { NextFinished(20), NextFinished(20), NextFinished(20) };

            Assert.Equal(new[] { true, true, false }, results.Select(result => result.Success));
            foreach (AudioProgram program in programs.Take(2))
            {
                Assert.Equal(new[] { "queued", "started", "1 of 2", "2 of 2", "done" }, EventsOf(program));
                for (int segment = 0; segment < 2; segment++)
                {
                    Assert.Equal(File.ReadAllBytes(StandIn.AudioFile(program.Data, segment)), File.ReadAllBytes(Path.Combine(_Folder, program.Segments[segment].filename)));
                }
            }
            // The third program fails with a 404 on its second segment after its first was
            // written, and that first file is kept, which is why a regional file is among the five
            // names.
            Assert.Equal(new[] { "queued", "started", "1 of 2", "failed" }, EventsOf(programs[2]));
            Assert.Contains("404", results[2].Exception.Message);
            Assert.Equal(new[] { "national_news_1.wav", "national_news_2.wav", "regional_news_1.wav", "sa_news_1.wav", "sa_news_2.wav" },
                Directory.GetFiles(_Folder).Select(Path.GetFileName).OrderBy(name => name));
        }

        [Fact]
        public void AFailedDownloadIsRetriedByItselfUntilItsRetriesAreUsedThenFollowsItsSchedule()
        {
            AudioProgram regional = Start()[2];
            DateTime? scheduled = regional.NextDownloadTimeUtc;

            _Downloader.Download(new[] { regional.Data.guid });
            Assert.False(NextFinished(20).Success);
            Assert.Equal(1, regional.AttemptedRetries);
            // The 25-second lower bound leaves about 5 seconds for the worker and the test to get
            // here after the retry time was set.
            Assert.InRange(regional.NextDownloadTimeUtc.Value, DateTime.UtcNow.AddSeconds(25), DateTime.UtcNow.Add(AudioDownloader.RetryDelay));

            // Sixty seconds covers the 30-second RetryDelay plus the worker's one-second polling.
            Assert.False(NextFinished(60).Success);
            Assert.Equal(2, regional.AttemptedRetries);

            // With the retries used up, this failure resets the count and reschedules from now,
            // which the test expects to match the time set at refresh.
            _Downloader.Download(new[] { regional.Data.guid });
            Assert.False(NextFinished(20).Success);
            Assert.Equal(0, regional.AttemptedRetries);
            Assert.Equal(scheduled, regional.NextDownloadTimeUtc);
        }

        [Fact]
        public void StopDownloadingCancelsTheRunningDownloadWithoutARetry()
        {
            AudioProgram national = Start()[0];
            // Cancels right after CurrentDownload is set, so the token check before the first
            // segment throws and no file is written.
            _Downloader.DownloadStarted += program => _Downloader.StopDownloading();

            _Downloader.Download(new[] { national.Data.guid });
            AudioDownloadResult result = NextFinished(20);

            Assert.IsAssignableFrom<OperationCanceledException>(result.Exception);
            Assert.Equal(0, national.AttemptedRetries);
            Assert.Empty(Directory.GetFiles(_Folder));
        }

        [Fact]
        public void TheDownloadFolderIsRefusedWhileTheDownloaderRuns()
        {
            _Downloader.Start();
            // The setter tests only the token, so it refuses even before the first refresh ends.
            Assert.Throws<InvalidOperationException>(() => _Downloader.DownloadFolder = Path.GetTempPath());

            _Downloader.Stop();
            // Stop sets Stopped synchronously and later worker status changes are dropped, so this
            // holds at once.
            Assert.Equal(AudioDownloaderStatus.Stopped, _Downloader.Status);
            _Downloader.DownloadFolder = Path.GetTempPath();
            Assert.Equal(Path.GetTempPath(), _Downloader.DownloadFolder);
        }
    }
}
