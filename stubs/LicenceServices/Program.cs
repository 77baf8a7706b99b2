// LicenceServices: a stand-in for the maker's authorization, product and purchase web services
// (SOAP 1.1, namespace http://tempuri.org/), which DorraNex Commercial calls through the proxies in
// DorraNex.Commercial.Desktop com/dorranex/dev/purc/startup.vb. It always refuses and gives nothing that passes a licence
// check: ConfirmSubscription answers no subscription, GetLatestVersion no version and
// ActivatePurchase no activation code (each an empty response); any other call gets a SOAP fault.
//
// Usage:  mono LicenceServices.exe [--port 14350]
// It listens on 127.0.0.1 (any path) and prints "listening on 127.0.0.1:PORT" when ready.
using System;
using System.IO;
using System.Net;
using System.Text;

namespace LicenceServices
{
    internal static class Program
    {
        const string Ns = "http://tempuri.org/";
        static readonly string[] Calls = { "ConfirmSubscription", "GetLatestVersion", "ActivatePurchase" };

        static void Main(string[] args)
        {
            int port = 14350;
            for (int i = 0; i + 1 < args.Length; i++)
                if (args[i] == "--port") port = int.Parse(args[i + 1]);
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + port);
            while (true)
            {
                HttpListenerContext c = listener.GetContext();
                try { Answer(c); }
                catch (Exception ex) { Console.WriteLine(ex.Message); }
            }
        }

        static void Answer(HttpListenerContext c)
        {
            using (var r = new StreamReader(c.Request.InputStream)) r.ReadToEnd();
            string action = (c.Request.Headers["SOAPAction"] ?? "").Trim('"');
            string call = action.StartsWith(Ns) ? action.Substring(Ns.Length) : "";
            string body;
            if (c.Request.HttpMethod == "POST" && Array.IndexOf(Calls, call) >= 0)
            {
                body = "<" + call + "Response xmlns=\"" + Ns + "\" />";
            }
            else
            {
                c.Response.StatusCode = 500;
                body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>No such call: " +
                       System.Security.SecurityElement.Escape(action) + "</faultstring></soap:Fault>";
            }
            Console.WriteLine(c.Request.HttpMethod + " " + c.Request.Url.AbsolutePath + " " + action + " -> " + c.Response.StatusCode);
            byte[] bytes = Encoding.UTF8.GetBytes(
                "<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" +
                body + "</soap:Body></soap:Envelope>");
            c.Response.ContentType = "text/xml; charset=utf-8";
            c.Response.ContentLength64 = bytes.Length;
            c.Response.OutputStream.Write(bytes, 0, bytes.Length);
            c.Response.Close();
        }
    }
}
