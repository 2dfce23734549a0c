// Stand-in for IIS (the host of 019's WCF services): reads the service list of this program's
// configuration file, 019's Web.config built as ServiceHost.exe.config
// (system.serviceModel/serviceHostingEnvironment/serviceActivations: relative address, service class,
// factory), and opens each service through its factory (R_RegularServiceHostFactory /
// R_StreamingServiceHostFactory) under the base address of the setting R_ServiceHostBaseAddress.
// Runs until the process is stopped.
using System;
using System.Configuration;
using System.Linq;
using System.Reflection;
using System.ServiceModel.Activation;
using System.Threading;
using System.Xml.Linq;

namespace ServiceHost
{
    static class Program
    {
        static readonly Assembly[] Parts = { Assembly.Load("IXVEVIK"), Assembly.Load("R_BackEnd") };

        static Type Find(string name) =>
            Type.GetType(name) ?? Parts.Select(a => a.GetType(name)).FirstOrDefault(t => t != null)
            ?? throw new TypeLoadException("Type " + name + " not found");

        static int Main()
        {
            var baseAddress = new Uri(ConfigurationManager.AppSettings["R_ServiceHostBaseAddress"]);
            var create = typeof(ServiceHostFactory).GetMethod("CreateServiceHost", BindingFlags.Instance | BindingFlags.NonPublic,
                null, new[] { typeof(Type), typeof(Uri[]) }, null);
            int opened = 0;
            foreach (var service in XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
                         .Descendants("serviceActivations").Elements("add"))
            {
                var address = new Uri(baseAddress, (string)service.Attribute("relativeAddress"));
                try
                {
                    var factory = Activator.CreateInstance(Find((string)service.Attribute("factory")));
                    var host = (System.ServiceModel.ServiceHost)create.Invoke(factory,
                        new object[] { Find((string)service.Attribute("service")), new[] { address } });
                    host.Open();
                    opened++;
                    Console.WriteLine("open " + address);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine("failed " + address + ": " + (ex.InnerException ?? ex).Message);
                }
            }
            Console.WriteLine(opened + " services at " + baseAddress);
            if (opened == 0) return 1;
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
