/*
 * Declares two numbered signature formats: CMS as 0 and CADES as 1.
 */
namespace BridaZo.Chrome.Host
{
    public enum CryptoStandard
    {
        CMS = 0,
        CADES = 1,
    }
}
