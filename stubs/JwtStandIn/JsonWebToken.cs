// Stand-in for the two members of the older JWT.JsonWebToken API that R_BackEnd.R_TokenHelper
// calls (Encode, DecodeToObject). The served JWT package (3.0.1 and later) has no such class; this
// hands the work on to that package's JwtEncoder and JwtDecoder (HMAC SHA-256, JSON.NET).
using System.Collections.Generic;
using JWT.Algorithms;
using JWT.Serializers;

namespace JWT
{
    public enum JwtHashAlgorithm
    {
        HS256
    }

    public static class JsonWebToken
    {
        public static string Encode(object payload, string key, JwtHashAlgorithm algorithm)
        {
            var encoder = new JwtEncoder(new HMACSHA256Algorithm(), new JsonNetSerializer(), new JwtBase64UrlEncoder());
            return encoder.Encode(payload, key);
        }

        /// <summary>Throws SignatureVerificationException when verify is set and the key does not match.</summary>
        public static Dictionary<string, object> DecodeToObject(string token, string key, bool verify)
        {
            var serializer = new JsonNetSerializer();
            var decoder = new JwtDecoder(serializer, new JwtValidator(serializer, new UtcDateTimeProvider()),
                                         new JwtBase64UrlEncoder(), new HMACSHA256Algorithm());
            return decoder.DecodeToObject<Dictionary<string, object>>(token, key, verify);
        }
    }
}
