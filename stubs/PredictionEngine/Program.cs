// Stand-in for the PYXIS prediction engine controller: the SOAP 1.1 web service that SYBELIA's model update
// calls (SYBELIA.PredictionController.PredictionController.StartRestart) to make the engine reload the model.
// It listens on loopback (HttpListener) and serves StartRestart only (namespace http://tempuri.org/,
// SOAPAction "http://tempuri.org/StartRestart"):
//  - each restart request is appended to the log file as one tab-separated line:
//      received=<local time>  path=<request path>  restarts=<number of restarts served so far>
//  - the answer is an empty StartRestartResponse;
//  - any other operation, a SOAPAction that does not match the body, or a malformed request gets a SOAP fault.
// Usage: mono PredictionEngine.exe <port> <log file>
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace PredictionEngine
{
    static class Program
    {
        const string Tempuri = "http://tempuri.org/";
        const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        const string Operation = "StartRestart";

        static string logPath;
        static int restarts;

        static int Main(string[] args)
        {
            int port;
            if (args.Length != 2 || !int.TryParse(args[0], out port) || port < 1 || port > 65535)
            {
                Console.Error.WriteLine("usage: PredictionEngine.exe <port> <log file>");
                return 2;
            }
            logPath = Path.GetFullPath(args[1]);

            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            try { listener.Start(); }
            catch (Exception ex) when (ex is HttpListenerException || ex is System.Net.Sockets.SocketException)
            {
                Console.Error.WriteLine("cannot listen on port " + port + ": " + ex.Message);
                return 1;
            }
            Console.WriteLine("Prediction engine stand-in listening on http://localhost:{0}/ (log {1})", port, logPath);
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
            var call = doc.Root?.Element(XName.Get("Body", Soap))?.Elements().FirstOrDefault();
            if (doc.Root.Name != XName.Get("Envelope", Soap) || call == null)
            {
                Fault(ctx, "soap:Client", "Not a SOAP 1.1 envelope with a body.");
                return;
            }
            string action = (req.Headers["SOAPAction"] ?? "").Trim().Trim('"');
            if (call.Name != XName.Get(Operation, Tempuri) || action != Tempuri + Operation)
            {
                Fault(ctx, "soap:Client", "Operation '" + (action.Length > 0 ? action : call.Name.ToString()) + "' is not supported by this prediction engine.");
                return;
            }

            restarts++;
            File.AppendAllText(logPath, string.Join("\t",
                "received=" + XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Local),
                "path=" + req.Url.AbsolutePath, "restarts=" + restarts) + "\n");
            Console.WriteLine("{0}: restart {1} ({2})", Operation, restarts, req.Url.AbsolutePath);
            Reply(ctx, 200, new XElement(XName.Get(Operation + "Response", Tempuri)));
        }

        static void Fault(HttpListenerContext ctx, string code, string text)
        {
            Console.WriteLine("fault: " + text);
            Reply(ctx, 500, new XElement("Fault", new XElement("faultcode", code), new XElement("faultstring", text)), true);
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
