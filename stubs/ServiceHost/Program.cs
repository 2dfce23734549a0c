// Stand-in for IIS (the host of 019's WCF services): reads the service list of this program's
// configuration file, 019's Web.config built as ServiceHost.exe.config
// (system.serviceModel/serviceHostingEnvironment/serviceActivations: relative address, service class,
// factory), and opens each service through its factory (R_RegularServiceHostFactory /
// R_StreamingServiceHostFactory) under the base address of the setting R_ServiceHostBaseAddress.
// As .NET's host would, it names the operations of an inherited generic contract (R_IServicebase(Of T))
// after R_IServicebaseOf_<T>, where Mono says R_IServicebase`1, so the fronts' actions dispatch.
// Each request starts with an empty call context, as under IIS.
// Runs until the process is stopped.
using System;
using System.Configuration;
using System.Linq;
using System.Reflection;
using System.Runtime.Remoting.Messaging;
using System.ServiceModel;
using System.ServiceModel.Activation;
using System.ServiceModel.Channels;
using System.ServiceModel.Description;
using System.ServiceModel.Dispatcher;
using System.Threading;
using System.Xml.Linq;

namespace ServiceHost
{
    // Mono's dispatcher hands the logical call context a request filled (R_Context's slots: the session,
    // and the server context a back class set, e.g. a login's licence) on to later requests; IIS starts
    // each request without them. Runs before the endpoint's own inspectors.
    sealed class FreshCallContext : IEndpointBehavior, IDispatchMessageInspector
    {
        static readonly string[] Slots = { "R_InternalContext", "R_CustomContext", "R_StreamingContext", "R_ServerContext" };

        public object AfterReceiveRequest(ref Message request, IClientChannel channel, InstanceContext instanceContext)
        {
            foreach (var slot in Slots) CallContext.FreeNamedDataSlot(slot);
            return null;
        }

        public void BeforeSendReply(ref Message reply, object correlationState) { }
        public void ApplyDispatchBehavior(ServiceEndpoint endpoint, EndpointDispatcher dispatcher) =>
            dispatcher.DispatchRuntime.MessageInspectors.Insert(0, this);
        public void AddBindingParameters(ServiceEndpoint endpoint, BindingParameterCollection parameters) { }
        public void ApplyClientBehavior(ServiceEndpoint endpoint, ClientRuntime runtime) { }
        public void Validate(ServiceEndpoint endpoint) { }
    }

    static class Program
    {
        static readonly Assembly[] Parts = { Assembly.Load("IXVEVIK"), Assembly.Load("R_BackEnd") };

        static Type Find(string name) =>
            Type.GetType(name) ?? Parts.Select(a => a.GetType(name)).FirstOrDefault(t => t != null)
            ?? throw new TypeLoadException("Type " + name + " not found");

        // .NET's name of a generic contract: R_IServicebase`1[BPT00100DTO] is R_IServicebaseOf_BPT00100DTO.
        static string NetName(Type t) => !t.IsGenericType ? t.Name
            : t.Name.Split('`')[0] + "Of" + string.Concat(t.GetGenericArguments().Select(a => "_" + NetName(a)));

        // Gives the request, reply and fault actions of each operation declared by a generic contract
        // the contract name .NET gives it (Mono's descriptions hold the action read-only).
        static void NameGenericContracts(System.ServiceModel.ServiceHost host)
        {
            var messageAction = typeof(MessageDescription).GetField("action", BindingFlags.Instance | BindingFlags.NonPublic);
            var faultAction = typeof(FaultDescription).GetField("action", BindingFlags.Instance | BindingFlags.NonPublic);
            foreach (var op in host.Description.Endpoints.SelectMany(e => e.Contract.Operations))
            {
                var contract = (op.SyncMethod ?? op.BeginMethod).DeclaringType;
                if (!contract.IsGenericType) continue;
                Func<string, string> rename = a => a.Replace("/" + contract.Name + "/", "/" + NetName(contract) + "/");
                foreach (var m in op.Messages) messageAction.SetValue(m, rename(m.Action));
                foreach (var f in op.Faults) faultAction.SetValue(f, rename(f.Action));
            }
        }

        static int Main()
        {
            var baseAddress = new Uri(ConfigurationManager.AppSettings["R_ServiceHostBaseAddress"]);
            var create = typeof(ServiceHostFactory).GetMethod("CreateServiceHost", BindingFlags.Instance | BindingFlags.NonPublic,
                null, new[] { typeof(Type), typeof(Uri[]) }, null);
            var services = XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
                .Descendants("serviceActivations").Elements("add").ToList();
            // Each open service holds pool threads waiting for its requests; without spare ones a request
            // waits for the pool to grow, a minute and more.
            ThreadPool.GetMinThreads(out int workers, out int ports);
            ThreadPool.GetMaxThreads(out int most, out _);
            ThreadPool.SetMinThreads(Math.Min(workers + 4 * services.Count, most), ports);
            int opened = 0;
            foreach (var service in services)
            {
                var address = new Uri(baseAddress, (string)service.Attribute("relativeAddress"));
                try
                {
                    var factory = Activator.CreateInstance(Find((string)service.Attribute("factory")));
                    var host = (System.ServiceModel.ServiceHost)create.Invoke(factory,
                        new object[] { Find((string)service.Attribute("service")), new[] { address } });
                    NameGenericContracts(host);
                    foreach (var endpoint in host.Description.Endpoints) endpoint.Behaviors.Add(new FreshCallContext());
                    host.Open();
                    opened++;
                    Console.WriteLine("open " + address);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine("failed " + address + ": " + (ex.InnerException ?? ex).Message);
                }
            }
            // The first request waits until the pool has grown past the threads the open services hold; the
            // host sends requests to itself until one is answered at once, then says it is ready.
            var first = new Uri(baseAddress, (string)services[0].Attribute("relativeAddress"));
            for (var watch = System.Diagnostics.Stopwatch.StartNew(); watch.Elapsed < TimeSpan.FromMinutes(5);)
            {
                var asked = watch.Elapsed;
                try { using (var client = new System.Net.WebClient()) client.DownloadString(first); } catch (System.Net.WebException) { }
                if (watch.Elapsed - asked < TimeSpan.FromSeconds(2)) break;
            }
            Console.WriteLine(opened + " services at " + baseAddress);
            if (opened == 0) return 1;
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }
    }
}
