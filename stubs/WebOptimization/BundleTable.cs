// Stand-in for ASP.NET's bundling library (System.Web.Optimization): only the members 067 calls.
// The API serves no scripts or styles, so its bundle collection stays empty.
namespace System.Web.Optimization
{
    public class BundleCollection : System.Collections.Generic.List<object> { }

    public static class BundleTable
    {
        public static BundleCollection Bundles { get; } = new BundleCollection();
    }
}
