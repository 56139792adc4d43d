/*
 * Result codes for EvnoDex operations, with Unknown at zero and Success at one.
 */
namespace VALREFEN.EvnoDex.Models
{
    public enum EvnoDexErrorCode
    {
        Unknown = 0x0,
        Success = 0x1,
        NotAuthorised = 0x2,
        InvalidMacAddress = 0x3,
        InvalidCredentials = 0x4,
        SettingsError = 0x5,
        AppVersionError = 0x6,
        ProgramError = 0x8,
        /// <summary>
        /// File errors share 0x10 to 0x13; network is 0x20 and API 0x40.
        /// </summary>
        FileAccessError = 0x10,
        FileSegmentError = 0x11,
        FileNotFoundError = 0x12,
        AudioFormatError = 0x13,
        NetworkError = 0x20,
        APIError = 0x40,
    }
}
