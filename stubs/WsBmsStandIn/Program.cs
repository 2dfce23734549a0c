// Stand-in for WS_BMSSoap, the SOAP 1.1 service of the core system that BPM00100 calls to check a
// property's internal id. Only the operation the code calls, WS_GetProperty(CoId, PropertyId), is
// served: it answers with the properties of the data file (tab-separated CoId, PropertyId,
// PropertyName) whose company id is CoId or whose property id is PropertyId. It listens on the
// address of the setting WsBmsStandInAddress (any path under it) until the process is stopped.
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml.Linq;

namespace WsBmsStandIn
{
    public static class Program
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Tns = "http://tempuri.org/";

        public static void Main()
        {
            string address = ConfigurationManager.AppSettings["WsBmsStandInAddress"];
            string file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings["WsBmsPropertyFile"]);
            var listener = new HttpListener();
            listener.Prefixes.Add(address);
            listener.Start();
            Console.WriteLine("WS_BMSSoap stand-in at " + address);
            while (true)
            {
                var context = listener.GetContext();
                try { Answer(context, file); }
                catch (Exception ex) { Reply(context, 500, Fault(ex.Message)); }
            }
        }

        static void Answer(HttpListenerContext context, string file)
        {
            var body = XDocument.Load(context.Request.InputStream).Descendants(Soap + "Body").Single().Elements().Single();
            if (body.Name != Tns + "WS_GetProperty") { Reply(context, 500, Fault("Operation not served: " + body.Name.LocalName)); return; }
            string coId = (string)body.Element(Tns + "CoId") ?? "", propertyId = (string)body.Element(Tns + "PropertyId") ?? "";
            var rows = File.ReadAllLines(file).Skip(1).Select(l => l.Split('\t')).Where(c => c.Length == 3 && (c[0] == coId || c[1] == propertyId));
            var result = new XElement(Tns + "WS_GetPropertyResult", rows.Select(c => new XElement(Tns + "PropertyDTO",
                new XElement(Tns + "CoId", c[0]), new XElement(Tns + "PropertyId", c[1]), new XElement(Tns + "PropertyName", c[2]))));
            Reply(context, 200, new XElement(Tns + "WS_GetPropertyResponse", result));
        }

        static XElement Fault(string message) =>
            new XElement(Soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", message));

        static void Reply(HttpListenerContext context, int status, XElement content)
        {
            var envelope = new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), new XElement(Soap + "Body", content));
            byte[] bytes = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting));
            context.Response.StatusCode = status;
            context.Response.ContentType = "text/xml; charset=utf-8";
            context.Response.OutputStream.Write(bytes, 0, bytes.Length);
            context.Response.Close();
        }
    }
}
