// Shared by the SOAP 1.1 stand-in servers (stubs/AmrServer, stubs/PredictionEngine), each of which serves one
// operation: listens on loopback (HttpListener), checks that a request is a SOAP 1.1 POST of that operation with the
// matching SOAPAction, hands it to the server's own answer, and writes answers and faults as SOAP envelopes.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace SoapStandIn
{
    /// <summary>
    /// Serves requests one at a time in a loop: Handle rejects, in order, a non-POST, unparsable
    /// XML, a missing envelope or body, and a wrong operation or SOAPAction, each with a
    /// soap:Client fault at status 500, before passing the call to the server's answer. An
    /// exception from any request is logged and skipped, and the finally block closes every
    /// response, so answer and Reply never close it themselves.
    /// </summary>
    static class SoapService
    {
        public const string Soap = "http://schemas.xmlsoap.org/soap/envelope/";

        /// <summary>Serves the operation `call` (SOAPAction `action`) on the port until the process ends; `answer` gets
        /// each checked request with its envelope and call element. Returns 1 when the port cannot be had.</summary>
        public static int Serve(int port, XName call, string action, string server, string banner,
            Action<HttpListenerContext, XDocument, XElement> answer)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            try { listener.Start(); }
            catch (Exception ex) when (ex is HttpListenerException || ex is System.Net.Sockets.SocketException)
            {
                Console.Error.WriteLine("cannot listen on port " + port + ": " + ex.Message);
                return 1;
            }
            Console.WriteLine(banner);
            while (true)
            {
                var ctx = listener.GetContext();
                try { Handle(ctx, call, action, server, answer); }
                catch (Exception ex) { Console.Error.WriteLine("request failed: " + ex.Message); }
                finally { ctx.Response.Close(); }
            }
        }

        static void Handle(HttpListenerContext ctx, XName operation, string expectedAction, string server,
            Action<HttpListenerContext, XDocument, XElement> answer)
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
            if (call.Name != operation || action != expectedAction)
            {
                Fault(ctx, "soap:Client", "Operation '" + (action.Length > 0 ? action : call.Name.ToString()) + "' is not supported by " + server + ".");
                return;
            }
            answer(ctx, doc, call);
        }

        public static void Fault(HttpListenerContext ctx, string code, string text)
        {
            Console.WriteLine("fault: " + text);
            Reply(ctx, 500, new XElement("Fault", new XElement("faultcode", code), new XElement("faultstring", text)), true);
        }

        public static void Reply(HttpListenerContext ctx, int status, XElement content, bool fault = false)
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
