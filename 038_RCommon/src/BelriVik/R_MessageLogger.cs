/*
 * Holds one shared R_LoggerBase, built once by the static constructor for this type and exposed
 * through Log; the private constructor blocks instances.
 */
using log4net;
using log4net.Repository.Hierarchy;
using IExtension;

namespace BelriVik
{
    public class R_MessageLogger
    {
        private static R_LoggerBase loLogger;
        private R_MessageLogger()
        {
        }


        public static R_LoggerBase Log
        {
            get { return loLogger; }
        }
        static R_MessageLogger()
        {
            loLogger = new R_LoggerBase(typeof(R_MessageLogger));
        }
    }
}
