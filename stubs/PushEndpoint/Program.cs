// Stand-in for the push-notification service that 034_PushNotif posts to: listens on this machine
// under the setting PushEndpointPrefix, records each notification (its JSON body and its
// authorization header) as <id>.json in the folder PushEndpointFolder, and answers as the service
// does with the notification's id and its number of recipients (include_player_ids).
// A body that is not JSON gets 400. Runs until the process is stopped.
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using Newtonsoft.Json.Linq;

namespace PushEndpoint
{
    static class Program
    {
        static int Main()
        {
            var folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings["PushEndpointFolder"]);
            Directory.CreateDirectory(folder);
            var listener = new HttpListener();
            listener.Prefixes.Add(ConfigurationManager.AppSettings["PushEndpointPrefix"]);
            listener.Start();
            Console.WriteLine("Push endpoint at " + ConfigurationManager.AppSettings["PushEndpointPrefix"] + ", recording into " + folder);
            while (true)
            {
                var context = listener.GetContext();
                string reply;
                try
                {
                    var body = new StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd();
                    var notification = JObject.Parse(body);
                    var id = Guid.NewGuid().ToString();
                    var record = new JObject { ["authorization"] = context.Request.Headers["authorization"], ["notification"] = notification };
                    File.WriteAllText(Path.Combine(folder, id + ".json"), record.ToString());
                    reply = new JObject { ["id"] = id, ["recipients"] = ((JArray)notification["include_player_ids"])?.Count ?? 0 }.ToString();
                }
                catch (Exception ex)
                {
                    context.Response.StatusCode = 400;
                    reply = new JObject { ["errors"] = new JArray(ex.Message) }.ToString();
                }
                var bytes = Encoding.UTF8.GetBytes(reply);
                context.Response.ContentType = "application/json";
                context.Response.OutputStream.Write(bytes, 0, bytes.Length);
                context.Response.Close();
            }
        }
    }
}
