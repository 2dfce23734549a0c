/*
 * Declares a public enum with four named states and no explicit values, so they run from 0 to 3.
 */
using System.Security.Cryptography;
using System.Xml.Serialization;
using System.Xml.Schema;
using HelperStreamExtensionLibrary;


namespace BelriVik
{
    #region Custom Crypto Class

    public enum R_ActivationResultType
    {
        BeforeExpired,
        NowExpired,
        AfterExpired,
        Expired,
    }
    #endregion
}
