using System;

namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// Gives a program's next download time: its start while it has not started, then the next whole
    /// hour in the schedule's own time zone, and none once that hour is past the program's end.
    /// </summary>
    public abstract class DownloadTimeManager
    {
        private readonly TimeZoneInfo _TimeZone;

        /// <summary>
        /// Windows knows a zone by its Windows id; Mono on Linux knows only the IANA id.
        /// </summary>
        protected DownloadTimeManager(string windowsZoneId, string ianaZoneId)
        {
            try
            {
                _TimeZone = TimeZoneInfo.FindSystemTimeZoneById(windowsZoneId);
            }
            catch (TimeZoneNotFoundException)
            {
                _TimeZone = TimeZoneInfo.FindSystemTimeZoneById(ianaZoneId);
            }
        }

        public DateTime? GetNextDownloadTimeUtc(DateTime startUtc, DateTime endUtc, DateTime nowUtc)
        {
            if (nowUtc < startUtc)
            {
                return startUtc;
            }
            TimeSpan offset = _TimeZone.GetUtcOffset(nowUtc);
            DateTime local = nowUtc + offset;
            DateTime next = new DateTime(local.Year, local.Month, local.Day, local.Hour, 0, 0, DateTimeKind.Utc).AddHours(1) - offset;
            if (next > endUtc)
            {
                return null;
            }
            return next;
        }
    }
}
