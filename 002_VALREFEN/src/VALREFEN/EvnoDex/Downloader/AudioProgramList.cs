namespace VALREFEN.EvnoDex.Downloader
{
    /// <summary>
    /// The programs of one refresh of the list, in the service's order.
    /// </summary>
    public class AudioProgramList
    {
        internal AudioProgramList(AudioProgram[] programs)
        {
            Programs = programs;
        }

        public AudioProgram[] Programs { get; private set; }
    }
}
