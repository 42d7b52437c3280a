using ZalvaNo.Platform.Security;

namespace GarlaVik
{
    /// <summary>A login dialog for a kind of licence key (云授权 100, local 126, network 255).</summary>
    public interface IDogType
    {
        DogType DogType { get; set; }
        int SoftwareType { get; set; }
        string SubSoftVersion { get; set; }
    }
}
