using System;

namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// A program as the service lists it. A region of SA schedules it on South Australian time.
    /// </summary>
    public class APIProgram
    {
        public string guid { get; set; }
        public string name { get; set; }
        public string region { get; set; }
        public DateTime startDateUTC { get; set; }
        public DateTime endDateUTC { get; set; }
        public int numberOfRetries { get; set; }
        public APIAudioSegment[] audio { get; set; }

        public bool HasAudioSegments
        {
            get { return audio != null && audio.Length > 0; }
        }
    }
}
