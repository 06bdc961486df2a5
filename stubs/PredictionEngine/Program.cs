// Stand-in for the PYXIS prediction engine controller: the SOAP 1.1 web service that SYBELIA's model update
// calls (SYBELIA.PredictionController.PredictionController.StartRestart) to make the engine reload the model.
// It listens on loopback (stubs/Soap/SoapService.cs) and serves StartRestart only (namespace http://tempuri.org/,
// SOAPAction "http://tempuri.org/StartRestart"):
//  - each restart request is appended to the log file as one tab-separated line:
//      received=<local time>  path=<request path>  restarts=<number of restarts served so far>
//  - the answer is an empty StartRestartResponse;
//  - any other operation, a SOAPAction that does not match the body, or a malformed request gets a SOAP fault.
// Usage: mono PredictionEngine.exe <port> <log file>
using System;
using System.IO;
using System.Net;
using System.Xml;
using System.Xml.Linq;
using static SoapStandIn.SoapService;

namespace PredictionEngine
{
    static class Program
    {
        const string Tempuri = "http://tempuri.org/";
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

            return Serve(port, XName.Get(Operation, Tempuri), Tempuri + Operation, "this prediction engine",
                string.Format("Prediction engine stand-in listening on http://localhost:{0}/ (log {1})", port, logPath),
                Answer);
        }

        static void Answer(HttpListenerContext ctx, XDocument doc, XElement call)
        {
            var req = ctx.Request;
            restarts++;
            File.AppendAllText(logPath, string.Join("\t",
                "received=" + XmlConvert.ToString(DateTime.Now, XmlDateTimeSerializationMode.Local),
                "path=" + req.Url.AbsolutePath, "restarts=" + restarts) + "\n");
            Console.WriteLine("{0}: restart {1} ({2})", Operation, restarts, req.Url.AbsolutePath);
            Reply(ctx, 200, new XElement(XName.Get(Operation + "Response", Tempuri)));
        }
    }
}
