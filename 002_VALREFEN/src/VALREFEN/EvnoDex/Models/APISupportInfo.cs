namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// The service's support contacts. Members are named as the service's JSON names them.
    /// </summary>
    public class APISupportInfo
    {
        public string phone { get; set; }
        public string email { get; set; }
        public string website { get; set; }
        public string supportsite { get; set; }
    }
}
