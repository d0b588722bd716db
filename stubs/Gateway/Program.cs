// Stand-in for the two web services the program calls, run on this machine:
// - the licence server that the registration form asks: it always refuses, answering "A1" (the
//   form's code for an invalid licence number);
// - the SMS gateway the SMS sender calls: it records the recipient and text of each message in a
//   log file and on the console, and answers with a one-line status.
// Usage: mono Gateway.exe [port] [log file]   (defaults: 8765, sms-gateway.log in the current
// directory). It listens on 127.0.0.1 only, serves GET requests one at a time, and stops on
// Ctrl+C. It makes no network requests of its own.

using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;

namespace Gateway
{
    internal static class Program
    {
        private const string LicencePath = "/crm/license/register";
        private const string SmsPath = "/sms";
        private const string LicenceRefusal = "A1";
        private const int MaxUrlLength = 8192;

        private static readonly string[] RecipientKeys = { "to", "mobile", "number", "phone", "recipient", "receipent", "destination" };
        private static readonly string[] TextKeys = { "text", "message", "msg", "sms", "body" };
        private static readonly string[] SecretKeys = { "password", "pass", "pwd", "passwd", "p", "apikey", "key", "token" };

        private static string logPath;
        private static int messageCount;

        private static int Main(string[] args)
        {
            int port = 8765;
            if (args.Length > 0 && (!int.TryParse(args[0], out port) || port < 1 || port > 65535))
            {
                Console.Error.WriteLine("usage: Gateway.exe [port] [log file]");
                return 2;
            }
            logPath = Path.GetFullPath(args.Length > 1 ? args[1] : "sms-gateway.log");

            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port.ToString(CultureInfo.InvariantCulture) + "/");
            try
            {
                listener.Start();
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("cannot listen on 127.0.0.1:" + port + ": " + ex.Message);
                return 1;
            }
            Console.CancelKeyPress += (s, e) =>
            {
                e.Cancel = true;
                listener.Stop();
            };

            Console.WriteLine("Gateway stand-in on http://127.0.0.1:{0}/", port);
            Console.WriteLine("  licence: GET {0}/?e=..&p=..&l=..&pid=1&mn=..  -> always \"{1}\"", LicencePath, LicenceRefusal);
            Console.WriteLine("  sms:     GET {0}/send?to=<number>&&text=<message>&&  -> recorded in {1}", SmsPath, logPath);

            while (listener.IsListening)
            {
                HttpListenerContext context;
                try
                {
                    context = listener.GetContext();
                }
                catch (Exception)
                {
                    break;
                }
                try
                {
                    Handle(context);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(Stamp() + "  request failed: " + ex.Message);
                }
            }
            Console.WriteLine("Gateway stand-in stopped.");
            return 0;
        }

        private static void Handle(HttpListenerContext context)
        {
            HttpListenerRequest request = context.Request;
            string raw = request.RawUrl ?? "/";
            if (raw.Length > MaxUrlLength)
            {
                Reply(context, 414, "ERROR: request too long");
                return;
            }
            if (request.HttpMethod != "GET")
            {
                Reply(context, 405, "ERROR: only GET is served");
                return;
            }

            int q = raw.IndexOf('?');
            string path = Uri.UnescapeDataString(q < 0 ? raw : raw.Substring(0, q)).TrimEnd('/');
            List<KeyValuePair<string, string>> query = ParseQuery(q < 0 ? "" : raw.Substring(q + 1));

            if (string.Equals(path, LicencePath, StringComparison.OrdinalIgnoreCase))
                HandleLicence(context, query);
            else if (path.Equals(SmsPath, StringComparison.OrdinalIgnoreCase) || path.StartsWith(SmsPath + "/", StringComparison.OrdinalIgnoreCase))
                HandleSms(context, query);
            else
                Reply(context, 404, "ERROR: not found");
        }

        private static void HandleLicence(HttpListenerContext context, List<KeyValuePair<string, string>> query)
        {
            Console.WriteLine("{0}  licence request refused ({1}): licence={2} machine={3}",
                Stamp(), LicenceRefusal, Value(query, "l") ?? "", Value(query, "mn") ?? "");
            Reply(context, 200, LicenceRefusal);
        }

        private static void HandleSms(HttpListenerContext context, List<KeyValuePair<string, string>> query)
        {
            string to = RecipientKeys.Select(k => Value(query, k)).FirstOrDefault(v => !string.IsNullOrEmpty(v));
            string text = TextKeys.Select(k => Value(query, k)).FirstOrDefault(v => v != null);
            if (string.IsNullOrEmpty(to))
            {
                Reply(context, 400, "ERROR: no recipient (expected one of: " + string.Join(", ", RecipientKeys) + ")");
                return;
            }
            if (text == null)
            {
                Reply(context, 400, "ERROR: no text (expected one of: " + string.Join(", ", TextKeys) + ")");
                return;
            }

            int id = ++messageCount;
            var others = query
                .Where(p => !RecipientKeys.Contains(p.Key, StringComparer.OrdinalIgnoreCase) && !TextKeys.Contains(p.Key, StringComparer.OrdinalIgnoreCase))
                .Select(p => p.Key + "=" + (SecretKeys.Contains(p.Key, StringComparer.OrdinalIgnoreCase) ? "***" : p.Value));
            string line = string.Format(CultureInfo.InvariantCulture, "{0}  #{1}  to={2}  text=\"{3}\"  {4}",
                Stamp(), id, to, text.Replace("\r", "").Replace("\n", "\\n"), string.Join(" ", others)).TrimEnd();
            File.AppendAllText(logPath, line + Environment.NewLine, new UTF8Encoding(false));
            Console.WriteLine(line);
            Reply(context, 200, "OK: message " + id.ToString(CultureInfo.InvariantCulture) + " accepted for " + to);
        }

        // The program joins parameters with "&&" and URL-encodes their values.
        private static List<KeyValuePair<string, string>> ParseQuery(string raw)
        {
            var result = new List<KeyValuePair<string, string>>();
            string[] parts = raw.Contains("&&") ? raw.Split(new[] { "&&" }, StringSplitOptions.RemoveEmptyEntries) : raw.Split(new[] { '&' }, StringSplitOptions.RemoveEmptyEntries);
            foreach (string part in parts)
            {
                int eq = part.IndexOf('=');
                string key = eq < 0 ? part : part.Substring(0, eq);
                string value = eq < 0 ? "" : part.Substring(eq + 1);
                result.Add(new KeyValuePair<string, string>(Unescape(key), Unescape(value)));
            }
            return result;
        }

        private static string Unescape(string s)
        {
            try
            {
                return Uri.UnescapeDataString(s);
            }
            catch (Exception)
            {
                return s;
            }
        }

        private static string Value(List<KeyValuePair<string, string>> query, string key)
        {
            foreach (KeyValuePair<string, string> p in query)
            {
                if (string.Equals(p.Key, key, StringComparison.OrdinalIgnoreCase)) return p.Value;
            }
            return null;
        }

        private static void Reply(HttpListenerContext context, int status, string body)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(body);
            HttpListenerResponse response = context.Response;
            response.StatusCode = status;
            response.ContentType = "text/plain; charset=utf-8";
            response.ContentLength64 = bytes.Length;
            response.KeepAlive = false;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.Close();
        }

        private static string Stamp()
        {
            return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
        }
    }
}
