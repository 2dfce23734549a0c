// Stand-in for IIS (the host of 067's Web API): starts the application as IIS would
// (WebApiApplication.Application_Start), then serves the API's controllers through Web API's
// self-host under the base address of the setting R_WebApiHostBaseAddress, with the routes and
// filters of WebApiConfig.Register. Each request gets the HttpContext that IIS would give it, so
// the controllers find the application state. Runs until the process is stopped.
using System;
using System.Configuration;
using System.IO;
using System.Net.Http;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Threading.Tasks;
using System.Web;
using System.Web.Http.SelfHost;

namespace WebApiHost
{
    static class Program
    {
        static int Main()
        {
            var baseAddress = ConfigurationManager.AppSettings["R_WebApiHostBaseAddress"];
            new DigitalPulseAPI.WebApiApplication().Application_Start();
            KeepProgramConfiguration();
            var config = new HttpSelfHostConfiguration(baseAddress);
            config.MessageHandlers.Add(new HttpContextHandler());
            DigitalPulseAPI.WebApiConfig.Register(config);
            try
            {
                new HttpSelfHostServer(config).OpenAsync().Wait();
            }
            // Mono's channel listener may end the first accept before it hands back its IAsyncResult, and
            // then hands back none: the self-host's open fails, while the accept goes on through its
            // callback and the server serves.
            catch (AggregateException ex) when (ex.InnerException is NullReferenceException)
            {
            }
            Console.WriteLine("Web API at " + baseAddress);
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        // System.Web puts its own configuration system in place, which looks for the web.config of an
        // IIS site; the requests are to read this program's configuration file instead.
        static void KeepProgramConfiguration()
        {
            RuntimeHelpers.RunClassConstructor(typeof(HttpRuntime).TypeHandle);
            var programConfig = Activator.CreateInstance(typeof(ConfigurationManager).Assembly.GetType("System.Configuration.ClientConfigurationSystem"), true);
            typeof(ConfigurationManager).GetMethod("ChangeConfigurationSystem", BindingFlags.NonPublic | BindingFlags.Static)
                .Invoke(null, new[] { programConfig });
        }

        class HttpContextHandler : DelegatingHandler
        {
            protected override Task<HttpResponseMessage> SendAsync(HttpRequestMessage request, CancellationToken cancellationToken)
            {
                var uri = request.RequestUri;
                HttpContext.Current = new HttpContext(new HttpRequest("", uri.GetLeftPart(UriPartial.Path), uri.Query.TrimStart('?')),
                    new HttpResponse(TextWriter.Null));
                return base.SendAsync(request, cancellationToken);
            }
        }
    }
}
