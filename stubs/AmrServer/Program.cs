// Stand-in for the AMR head-end server: the MultiSpeak 3.0 OD_OA service that ElvaRen's
// "Send Outage Detection Request" calls. It listens on loopback (stubs/Soap/SoapService.cs) and answers the SOAP 1.1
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
using System.Xml;
using System.Xml.Linq;
using static SoapStandIn.SoapService;

namespace AmrServer
{
    static class Program
    {
        const string Msp = "http://www.multispeak.org/Version_3.0";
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

            return Serve(port, XName.Get(Operation, Msp), Msp + "/" + Operation, "this AMR server",
                string.Format("AMR stand-in listening on http://localhost:{0}/ ({1} known meters, log {2})", port, known.Count, logPath),
                Answer);
        }

        static void Answer(HttpListenerContext ctx, XDocument doc, XElement call)
        {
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
    }
}
