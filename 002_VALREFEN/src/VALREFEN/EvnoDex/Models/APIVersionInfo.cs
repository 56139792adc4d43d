namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// The latest version of the program; api is the address where that version is had.
    /// </summary>
    public class APIVersionInfo
    {
        public string version { get; set; }
        public string api { get; set; }
    }
}
