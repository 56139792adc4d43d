namespace VALREFEN.EvnoDex.Models
{
    /// <summary>
    /// Values are written in hex and leave gaps, so existing numbers must not be renumbered.
    /// </summary>
    public enum EvnoDexErrorCode
    {
        Unknown = 0x0,
        Success = 0x1,
        NotAuthorised = 0x2,
        InvalidMacAddress = 0x3,
        InvalidCredentials = 0x4,
        ProgramError = 0x8,
        FileAccessError = 0x10,
        FileSegmentError = 0x11,
        APIError = 0x40,
    }
}
