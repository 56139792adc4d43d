/*
 * Checks the hour rounding and the start and end limits of both schedule time managers.
 */
using System;
using Xunit;

namespace VALREFEN.EvnoDex.Tests
{
    public class DownloadTimeManagerTests
    {
        private static readonly DateTime Start = new DateTime(2026, 1, 1, 0, 0, 0, DateTimeKind.Utc);
        private static readonly DateTime End = new DateTime(2030, 12, 31, 0, 0, 0, DateTimeKind.Utc);
        private static readonly DateTime Now = new DateTime(2026, 12, 16, 1, 10, 0, DateTimeKind.Utc);

        [Fact]
        public void NationalNewsIsDueOnTheHourAndSouthAustralianNewsOnTheHalfHourUtc()
        {
            // At 01:10 UTC in the southern summer, Sydney at UTC+11 reads 12:10, and its next
            // hour, 13:00, is 02:00 UTC. Adelaide at UTC+10:30 reads 11:40, and its next hour,
            // 12:00, is 01:30 UTC. DateTime equality ignores Kind.
            Assert.Equal(new DateTime(2026, 12, 16, 2, 0, 0), new NationalNewsDownloadTimeManager().GetNextDownloadTimeUtc(Start, End, Now));
            Assert.Equal(new DateTime(2026, 12, 16, 1, 30, 0), new SouthAustraliaNewsDownloadTimeManager().GetNextDownloadTimeUtc(Start, End, Now));
        }

        [Fact]
        public void AProgramIsDueAtItsStartBeforeItStartsAndNeverPastItsEnd()
        {
            NationalNewsDownloadTimeManager manager = new NationalNewsDownloadTimeManager();
            Assert.Equal(Start, manager.GetNextDownloadTimeUtc(Start, End, Start.AddDays(-1)));
            // The end is 01:40 UTC, before the next hour at 02:00 UTC, so no time is given.
            Assert.Null(manager.GetNextDownloadTimeUtc(Start, Now.AddMinutes(30), Now));
        }
    }
}
