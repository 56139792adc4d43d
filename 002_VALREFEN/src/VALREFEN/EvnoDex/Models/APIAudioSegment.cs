namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// One audio segment of a program; it is saved in the download folder under filename.
    /// </summary>
    public class APIAudioSegment
    {
        public string filename { get; set; }
    }
}
