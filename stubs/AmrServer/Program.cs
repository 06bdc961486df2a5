// Stand-in for the AMR head-end server: the MultiSpeak 3.0 OD_OA service that ElvaRen's
// "Send Outage Detection Request" calls. It listens on loopback (HttpListener) and answers the SOAP 1.1
// POST of InitiateOutageDetectionEventRequest only:
//  - each request is appended to the log file as one tab-separated line:
//      received=<local time>  user=<header UserID>  company=<header Company>  requestDate=<as sent>
//      meters=<meter numbers, comma-separated, in request order>  unknown=<those not in the known list>
//  - the answer holds one errorObject per meter number not in the known-meters list;
//  - any other operation, a SOAPAction that does not match the body, or a malformed request gets a SOAP fault.
// Usage: mono AmrServer.exe <port> <known-meters file> <log file>
//   known-meters file: one meter number a line; blank lines and lines starting with '#' are skipped.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace AmrServer
{
    static class Program
    {
        const string Msp = "http://www.multispeak.org/Version_3.0";
        const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        const string Operation = "InitiateOutageDetectionEventRequest";

        static HashSet<string> known;
        static string logPath;

        static int Main(string[] args)
        {
            int port;
            if (args.Length != 3 || !int.TryParse(args[0], out port) || port < 1 || port > 65535)
            {
                Console.Error.WriteLine("usage: AmrServer.exe <port> <known-meters file> <log file>");
                return 2;
            }
            known = new HashSet<string>(File.ReadAllLines(args[1]).Select(l => l.Trim())
                .Where(l => l.Length > 0 && !l.StartsWith("#")), StringComparer.Ordinal);
            logPath = Path.GetFullPath(args[2]);

            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            try { listener.Start(); }
            catch (Exception ex) when (ex is HttpListenerException || ex is System.Net.Sockets.SocketException)
            {
                Console.Error.WriteLine("cannot listen on port " + port + ": " + ex.Message);
                return 1;
            }
            Console.WriteLine("AMR stand-in listening on http://localhost:{0}/ ({1} known meters, log {2})", port, known.Count, logPath);
            while (true)
            {
                var ctx = listener.GetContext();
                try { Handle(ctx); }
                catch (Exception ex) { Console.Error.WriteLine("request failed: " + ex.Message); }
                finally { ctx.Response.Close(); }
            }
        }

        static void Handle(HttpListenerContext ctx)
        {
            var req = ctx.Request;
            if (req.HttpMethod != "POST")
            {
                Fault(ctx, "soap:Client", "Only SOAP 1.1 POST is served here.");
                return;
            }
            XDocument doc;
            try
            {
                using (var r = new StreamReader(req.InputStream, req.ContentEncoding ?? Encoding.UTF8))
                    doc = XDocument.Parse(r.ReadToEnd());
            }
            catch (XmlException ex)
            {
                Fault(ctx, "soap:Client", "Request is not XML: " + ex.Message);
                return;
            }
            var body = doc.Root?.Element(XName.Get("Body", Soap));
            var call = body?.Elements().FirstOrDefault();
            if (doc.Root.Name != XName.Get("Envelope", Soap) || call == null)
            {
                Fault(ctx, "soap:Client", "Not a SOAP 1.1 envelope with a body.");
                return;
            }
            string action = (req.Headers["SOAPAction"] ?? "").Trim().Trim('"');
            if (call.Name != XName.Get(Operation, Msp) || action != Msp + "/" + Operation)
            {
                Fault(ctx, "soap:Client", "Operation '" + (action.Length > 0 ? action : call.Name.ToString()) + "' is not supported by this AMR server.");
                return;
            }

            // meterNos is left out when the caller has no meter to send.
            var meters = (call.Element(XName.Get("meterNos", Msp))?.Elements(XName.Get("string", Msp)) ?? Enumerable.Empty<XElement>())
                .Select(e => e.Value).ToList();
            string requestDate = call.Element(XName.Get("requestDate", Msp))?.Value ?? "";
            try { XmlConvert.ToDateTimeOffset(requestDate); }
            catch (FormatException)
            {
                Fault(ctx, "soap:Client", "requestDate '" + requestDate + "' is not an xs:dateTime.");
                return;
            }
            var header = doc.Root.Element(XName.Get("Header", Soap))?.Element(XName.Get("MultiSpeakMsgHeader", Msp));
            string user = (string)header?.Attribute("UserID") ?? "";
            string company = (string)header?.Attribute("Company") ?? "";
            var unknown = meters.Where(m => !known.Contains(m)).ToList();

            DateTime now = DateTime.Now;
            File.AppendAllText(logPath, string.Join("\t",
                "received=" + XmlConvert.ToString(now, XmlDateTimeSerializationMode.Local),
                "user=" + user, "company=" + company, "requestDate=" + requestDate,
                "meters=" + string.Join(",", meters), "unknown=" + string.Join(",", unknown)) + "\n");
            Console.WriteLine("{0}: {1} meters from {2}/{3}, {4} unknown", Operation, meters.Count, company, user, unknown.Count);

            XNamespace m = Msp;
            var result = new XElement(m + (Operation + "Result"),
                unknown.Select(id => new XElement(m + "errorObject",
                    new XAttribute("objectID", id),
                    new XAttribute("errorString", "Meter not found"),
                    new XAttribute("nounType", "meter"),
                    new XAttribute("eventTime", XmlConvert.ToString(now, XmlDateTimeSerializationMode.Local)))));
            Reply(ctx, 200, new XElement(m + (Operation + "Response"), result));
        }

        static void Fault(HttpListenerContext ctx, string code, string text)
        {
            Console.WriteLine("fault: " + text);
            Reply(ctx, 500, new XElement("Fault",
                new XElement("faultcode", code), new XElement("faultstring", text)), true);
        }

        static void Reply(HttpListenerContext ctx, int status, XElement content, bool fault = false)
        {
            XNamespace soap = Soap;
            if (fault) content.Name = soap + "Fault";
            var env = new XElement(soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap),
                new XElement(soap + "Body", content));
            byte[] bytes = new UTF8Encoding(false).GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + env.ToString(SaveOptions.DisableFormatting));
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
        }
    }
}
