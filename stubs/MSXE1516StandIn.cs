// Stand-in for the MSX-E1516 Ethernet digital I/O module. No module can be had here, so this
// console program plays it on 127.0.0.1: the SOAP web services (MXCommon and MSXE1516) on port
// 5555 and the event stream on port 8989. It keeps the module's state, answers every call from
// that state and prints one line for each call. Console commands: "inputs <hex mask>" sets the
// input levels, "latch" sends one synchro latch frame, "short <hex mask>" marks shorted channels.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Xml;

namespace StandIn
{
    public sealed class MSXE1516StandIn : IDisposable
    {
        const int EINVAL = 22, EPERM = 1;
        static readonly Dictionary<int, string> ErrorTexts = new Dictionary<int, string> {
            { 0, "Success" }, { EPERM, "Operation not permitted" }, { EINVAL, "Invalid argument" } };

        readonly object state = new object();
        readonly bool[] portConfigured = new bool[8], portOutput = new bool[8];
        uint outputs, inputs, shorted, filterTime;
        byte[] eventMask;          // null while the event logic is off
        bool eventTimeStamp, latchEnabled, latchTimeStamp;
        bool watchdogRunning, watchdogRunDown;
        ulong watchdogUnit;        // microseconds per time base unit
        TimeSpan watchdogPeriod;
        DateTime watchdogDeadline;

        readonly HttpListener soap = new HttpListener();
        readonly TcpListener events = new TcpListener(IPAddress.Loopback, 8989);
        readonly List<Socket> clients = new List<Socket>();
        readonly Timer watchdogTimer;

        public MSXE1516StandIn()
        {
            soap.Prefixes.Add("http://127.0.0.1:5555/");
            soap.Start();
            events.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
            events.Start();
            new Thread(ServeSoap) { IsBackground = true }.Start();
            new Thread(AcceptEventClients) { IsBackground = true }.Start();
            watchdogTimer = new Timer(_ => { lock (state) CheckWatchdog(); }, null, 10, 10);
        }

        public static void Main()
        {
            var module = new MSXE1516StandIn();
            Console.WriteLine("MSX-E1516 stand-in: SOAP on 127.0.0.1:5555, events on 127.0.0.1:8989");
            string line;
            while ((line = Console.ReadLine()) != null) module.Command(line);
            Thread.Sleep(Timeout.Infinite);   // no console (started in the background): keep serving
        }

        public void Dispose()
        {
            watchdogTimer.Dispose();
            soap.Close();
            events.Stop();
            lock (clients)
            {
                foreach (Socket client in clients) client.Close();
                clients.Clear();
            }
        }

        // ---- console commands ----

        public void Command(string line)
        {
            string[] words = line.Trim().Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            if (words.Length == 0) return;
            uint mask = 0;
            if (words.Length > 1 && !uint.TryParse(words[1].StartsWith("0x") ? words[1].Substring(2) : words[1], NumberStyles.HexNumber, null, out mask))
            {
                Console.WriteLine("not a hex mask: " + words[1]);
                return;
            }
            lock (state)
            {
                switch (words[0])
                {
                    case "inputs": SetInputs(mask & 0xFFFF); break;
                    case "short": shorted = mask & 0xFFFF; Console.WriteLine("short circuit marks: " + Hex(shorted)); break;
                    case "latch":
                        if (!latchEnabled) { Console.WriteLine("latch: synchro latch not enabled, no frame"); break; }
                        Send(latchTimeStamp, 0x40000000, inputs);
                        Console.WriteLine("latch: frame sent, inputs " + Hex(inputs));
                        break;
                    default: Console.WriteLine("commands: inputs <hex mask>, latch, short <hex mask>"); break;
                }
            }
        }

        static string Hex(uint mask)
        {
            return "0x" + mask.ToString("X4");
        }

        void SetInputs(uint levels)
        {
            uint old = inputs, source = 0;
            inputs = levels;
            for (int channel = 0; channel < 16 && eventMask != null; channel++)
            {
                uint before = (old >> channel) & 1, after = (levels >> channel) & 1;
                if ((before == 1 && after == 0 && (eventMask[channel] & 1) != 0) || (before == 0 && after == 1 && (eventMask[channel] & 2) != 0))
                    source |= 1u << channel;
            }
            if (source != 0) Send(eventTimeStamp, source, levels);
            Console.WriteLine("inputs: " + Hex(levels) + (source != 0 ? ", event frame sent, source " + Hex(source) : ", no event"));
        }

        // ---- event stream ----

        void AcceptEventClients()
        {
            try
            {
                while (true)
                {
                    Socket client = events.AcceptSocket();
                    lock (clients) clients.Add(client);
                }
            }
            catch (Exception) { }   // listener stopped
        }

        // One frame of little-endian 32-bit words: [seconds since 1970, microseconds] when a time
        // stamp is wanted, then the two data words.
        void Send(bool timeStamp, uint first, uint second)
        {
            var words = new List<uint>();
            if (timeStamp)
            {
                long ticks = DateTime.UtcNow.Ticks - new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).Ticks;
                words.Add((uint)(ticks / TimeSpan.TicksPerSecond));
                words.Add((uint)(ticks % TimeSpan.TicksPerSecond / 10));
            }
            words.Add(first);
            words.Add(second);
            var frame = new byte[words.Count * 4];
            for (int i = 0; i < words.Count; i++) BitConverter.GetBytes(words[i]).CopyTo(frame, i * 4);
            lock (clients)
            {
                foreach (Socket client in clients.ToArray())
                {
                    try { client.Send(frame); }
                    catch (Exception) { clients.Remove(client); client.Close(); }
                }
            }
        }

        // ---- SOAP ----

        void ServeSoap()
        {
            while (soap.IsListening)
            {
                HttpListenerContext context;
                try { context = soap.GetContext(); }
                catch (Exception) { return; }
                ThreadPool.QueueUserWorkItem(_ => Answer(context));
            }
        }

        void Answer(HttpListenerContext context)
        {
            try
            {
                var request = new XmlDocument();
                request.Load(context.Request.InputStream);
                XmlElement body = (XmlElement)request.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")[0];
                XmlElement call = null;
                foreach (XmlNode node in body.ChildNodes)
                    if (node is XmlElement) { call = (XmlElement)node; break; }
                var args = new Dictionary<string, string>();
                foreach (XmlNode node in call.ChildNodes)
                    if (node is XmlElement) args[node.LocalName] = node.InnerText.Trim();
                var reply = new Reply();
                lock (state)
                {
                    CheckWatchdog();
                    Call(call.LocalName, args, reply);
                }
                Console.WriteLine(call.LocalName + "(" + string.Join(", ", new List<string>(args.Values).ToArray()) + ") -> " + reply);
                byte[] answer = Encoding.UTF8.GetBytes(reply.Envelope(call.LocalName, call.NamespaceURI));
                context.Response.ContentType = "text/xml; charset=utf-8";
                context.Response.ContentLength64 = answer.Length;
                context.Response.OutputStream.Write(answer, 0, answer.Length);
            }
            catch (Exception e)
            {
                Console.WriteLine("bad request: " + e.Message);
                context.Response.StatusCode = 500;
            }
            context.Response.Close();
        }

        sealed class Reply
        {
            public int ReturnValue, Errno;
            public bool DefaultResponse;
            public readonly List<KeyValuePair<string, object>> Outs = new List<KeyValuePair<string, object>>();

            public bool Fail(int errno) { ReturnValue = -1; Errno = errno; return false; }
            public void Out(string name, object value) { Outs.Add(new KeyValuePair<string, object>(name, value)); }

            public override string ToString()
            {
                var text = new StringBuilder(ReturnValue + (ReturnValue != 0 ? " (syserrno " + Errno + ")" : ""));
                foreach (var pair in Outs)
                    text.Append(", " + pair.Key + "=" + (pair.Value is byte[] ? Encoding.ASCII.GetString((byte[])pair.Value) : pair.Value));
                return text.ToString();
            }

            // The reply the proxies read: iReturnValue (or sResponse holding iReturnValue and
            // syserrno), then the out parameters; calls with no other out parameter give syserrno.
            public string Envelope(string method, string ns)
            {
                var xml = new StringBuilder();
                xml.Append("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\" ");
                xml.Append("xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\" xmlns:tns=\"" + ns + "\">");
                xml.Append("<soap:Body soap:encodingStyle=\"http://schemas.xmlsoap.org/soap/encoding/\"><tns:" + method + "Response>");
                if (DefaultResponse)
                    xml.Append("<sResponse xsi:type=\"tns:DefaultResponse\">" + Element("iReturnValue", ReturnValue) + Element("syserrno", Errno) + "</sResponse>");
                else
                    xml.Append(Element("iReturnValue", ReturnValue));
                foreach (var pair in Outs) xml.Append(Element(pair.Key, pair.Value));
                if (!DefaultResponse && Outs.Count == 0) xml.Append(Element("syserrno", Errno));
                xml.Append("</tns:" + method + "Response></soap:Body></soap:Envelope>");
                return xml.ToString();
            }

            static string Element(string name, object value)
            {
                if (value is byte[]) return "<" + name + " xsi:type=\"xsd:base64Binary\">" + Convert.ToBase64String((byte[])value) + "</" + name + ">";
                string type = value is ulong ? "unsignedLong" : "int";
                return "<" + name + " xsi:type=\"xsd:" + type + "\">" + value + "</" + name + ">";
            }
        }

        static ulong Arg(Dictionary<string, string> args, string name)
        {
            return ulong.Parse(args[name], CultureInfo.InvariantCulture);
        }

        // Checks arguments against their highest allowed values; a failed check answers -1 / EINVAL.
        static bool Check(Reply reply, params ulong[] valueAndMaximum)
        {
            for (int i = 0; i < valueAndMaximum.Length; i += 2)
                if (valueAndMaximum[i] > valueAndMaximum[i + 1]) return reply.Fail(EINVAL);
            return true;
        }

        void Call(string method, Dictionary<string, string> a, Reply reply)
        {
            switch (method)
            {
                case "GetModuleType":
                    reply.Out("pbModuleType", Encoding.ASCII.GetBytes("MSX-E1516"));
                    break;
                case "Strerror":
                    string text;
                    if (!ErrorTexts.TryGetValue(int.Parse(a["syserrno"], CultureInfo.InvariantCulture), out text)) text = "Unknown error " + a["syserrno"];
                    reply.Out("pbErrorString", Encoding.ASCII.GetBytes(text));
                    break;
                case "DigitalIOGetNumber":
                    reply.DefaultResponse = true;
                    reply.Out("ulNumberOfDigitalIO", 16UL);
                    break;
                case "DigitalIOInitPortConfiguration":
                    if (Check(reply, Arg(a, "ulPort"), 7, Arg(a, "ulPortConfiguration"), 1))
                    {
                        portConfigured[Arg(a, "ulPort")] = true;
                        portOutput[Arg(a, "ulPort")] = Arg(a, "ulPortConfiguration") == 1;
                    }
                    break;
                case "DigitalIOReleasePortConfiguration":
                    if (Check(reply, Arg(a, "ulPort"), 7))
                        portConfigured[Arg(a, "ulPort")] = portOutput[Arg(a, "ulPort")] = false;
                    break;
                case "DigitalIOWriteChannelValue":
                    if (Check(reply, Arg(a, "ulChannel"), 15, Arg(a, "ulChannelValue"), 1))
                    {
                        uint bit = 1u << (int)Arg(a, "ulChannel");
                        WriteOutputs(Arg(a, "ulChannelValue") == 1 ? outputs | bit : outputs & ~bit);
                    }
                    break;
                case "DigitalIOWriteAllChannelsValue":
                    if (Check(reply, Arg(a, "ulChannelValue"), 0xFFFF)) WriteOutputs((uint)Arg(a, "ulChannelValue"));
                    break;
                case "DigitalIOReadChannelValue":
                    reply.DefaultResponse = true;
                    bool channelValid = Check(reply, Arg(a, "ulChannel"), 15);
                    reply.Out("ulValue", channelValid ? (ulong)((Levels() >> (int)Arg(a, "ulChannel")) & 1) : 0UL);
                    break;
                case "DigitalIOReadAllChannelsValue":
                    reply.DefaultResponse = true;
                    reply.Out("ulValue", (ulong)Levels());
                    break;
                case "DigitalIOTestShortCircuit":
                    reply.DefaultResponse = true;
                    uint outputChannels = OutputChannels();
                    if (Check(reply, Arg(a, "ulOption"), 0) && outputChannels == 0) reply.Fail(EPERM);
                    reply.Out("ulValue", reply.ReturnValue == 0 ? (ulong)(shorted & outputChannels) : 0UL);
                    break;
                case "DigitalIORearmShortCircuit":
                    if (Check(reply, Arg(a, "ulOption"), 0)) shorted = 0;
                    break;
                case "DigitalIOSetInputFilterTime":
                    if (Check(reply, Arg(a, "ulFilterTime"), 65535, Arg(a, "ulOption01"), 0, Arg(a, "ulOption02"), 0))
                        filterTime = (uint)Arg(a, "ulFilterTime");
                    break;
                case "DigitalIOInitAndEnableEvent":
                    byte[] mask = Convert.FromBase64String(a["pbMask"]);
                    bool maskValid = mask.Length == 16 && Array.TrueForAll(mask, edge => edge <= 3);
                    if (Check(reply, Arg(a, "ulEventLogic"), 0, Arg(a, "ulDataFormat"), 1, Arg(a, "ulOption01"), 0, Arg(a, "ulOption02"), 0, Arg(a, "ulOption03"), 0)
                        && (maskValid || reply.Fail(EINVAL)))
                    {
                        eventMask = mask;
                        eventTimeStamp = Arg(a, "ulDataFormat") == 1;
                    }
                    break;
                case "DigitalIODisableAndReleaseEvent":
                    if (Check(reply, Arg(a, "ulOption"), 0)) eventMask = null;
                    break;
                case "DigitalIOInitAndEnableSynchroLatch":
                    if (Check(reply, Arg(a, "ulDataFormat"), 1, Arg(a, "ulOption01"), 0, Arg(a, "ulOption02"), 0, Arg(a, "ulOption03"), 0))
                    {
                        latchEnabled = true;
                        latchTimeStamp = Arg(a, "ulDataFormat") == 1;
                    }
                    break;
                case "DigitalIODisableAndReleaseSynchroLatch":
                    if (Check(reply, Arg(a, "ulOption"), 0)) latchEnabled = false;
                    break;
                case "IOWatchdogInitAndStart":
                    if (Check(reply, Arg(a, "ulTimeBase"), 2, Arg(a, "ulOption1"), 0, Arg(a, "ulOption2"), 0)
                        && (Arg(a, "ulTimeValue") != 0 || reply.Fail(EINVAL)))
                    {
                        watchdogUnit = new ulong[] { 1, 1000, 1000000 }[Arg(a, "ulTimeBase")];
                        watchdogPeriod = TimeSpan.FromTicks((long)(Arg(a, "ulTimeValue") * watchdogUnit * 10));
                        watchdogDeadline = DateTime.UtcNow + watchdogPeriod;
                        watchdogRunning = true;
                        watchdogRunDown = false;
                    }
                    break;
                case "IOWatchdogStopAndRelease":
                    if (Check(reply, Arg(a, "ulOption"), 0)) watchdogRunning = watchdogRunDown = false;
                    break;
                case "IOWatchdogGetStatusAndValue":
                    reply.DefaultResponse = true;
                    Check(reply, Arg(a, "ulOption"), 0);
                    bool counting = watchdogRunning && !watchdogRunDown;
                    reply.Out("ulStatus", (watchdogRunning ? 1UL : 0UL) | (watchdogRunDown ? 2UL : 0UL));
                    reply.Out("ulValue", counting ? (ulong)(watchdogDeadline - DateTime.UtcNow).Ticks / 10 / watchdogUnit : 0UL);
                    reply.Out("ulInfo", 0UL);
                    break;
                default:
                    throw new InvalidOperationException("unknown method " + method);
            }
        }

        uint OutputChannels()
        {
            uint channels = 0;
            for (int port = 0; port < 8; port++)
                if (portConfigured[port] && portOutput[port]) channels |= 3u << (2 * port);
            return channels;
        }

        // Output levels on output ports, input levels elsewhere.
        uint Levels()
        {
            return (outputs & OutputChannels()) | (inputs & ~OutputChannels());
        }

        // Each output write starts the watchdog's count again.
        void WriteOutputs(uint levels)
        {
            outputs = levels & 0xFFFF;
            if (watchdogRunning && !watchdogRunDown)
                watchdogDeadline = DateTime.UtcNow + watchdogPeriod;
        }

        // The watchdog runs down when no output was written in time: all outputs drop to 0.
        void CheckWatchdog()
        {
            if (!watchdogRunning || watchdogRunDown || DateTime.UtcNow < watchdogDeadline) return;
            watchdogRunDown = true;
            outputs = 0;
            Console.WriteLine("watchdog: run down, all outputs set to 0");
        }
    }
}
