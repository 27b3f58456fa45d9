// Stands in for the attendance terminal SDK ECardDerviceSDKMJ (a COM library that talks to the card
// terminals by serial line or network). Here the terminals are simulated: their state (address, clock,
// message, registered cards, punch records) is the file ECardTerminals.txt beside the program, one
// tab-separated line each: T sn ip gateway mask port clock-offset-seconds message / C sn icno workno name /
// R sn record, a record being card number (8), flag (2) and yyyyMMddHHmmss. A punch is added by adding
// an R line. Nothing goes over the network.
namespace ECardDerviceSDKMJ
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;

    [ComImport, Guid("a2cb99f6-1f7b-492d-aa47-ba7005450bf8"), CoClass(typeof(pubOpterDerviceKQClass))]
    public interface pubOpterDerviceKQ
    {
        string CreateBstrFuncData(string funcCode, object p1 = null, object p2 = null, object p3 = null, object p4 = null,
            object p5 = null, object p6 = null, object p7 = null, object p8 = null, object p9 = null, object p10 = null,
            object p11 = null, object p12 = null, object p13 = null, object p14 = null);
        string GetAndSendInfo(string port, string data);
        string GetAndSendTcpData(string ip, string port, string data);
        string GetAndSendNetData(string ip, string port, string data);
        int ErrCode { get; }
        string KQGetModRecordRunInfo(string info);
        int KQGetCountRecordsFromRunInfo(string info);
        bool IpFindDervice(string ip, int port, string data, string s, int mode);
        string getIPInfo { get; }
        bool GetbUpdateIp { get; }
    }

    public class pubOpterDerviceKQClass : pubOpterDerviceKQ
    {
        static readonly object Sync = new object();
        static readonly string StateFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ECardTerminals.txt");
        const int BlockSize = 51;
        int errCode;
        string ipInfo = "";
        bool updatedIp;

        public int ErrCode { get { return errCode; } }
        public string getIPInfo { get { return ipInfo; } }
        public bool GetbUpdateIp { get { return updatedIp; } }

        // A command is its code and 14 argument fields, tab-separated; "41" carries the PC's time.
        public string CreateBstrFuncData(string funcCode, object p1 = null, object p2 = null, object p3 = null, object p4 = null,
            object p5 = null, object p6 = null, object p7 = null, object p8 = null, object p9 = null, object p10 = null,
            object p11 = null, object p12 = null, object p13 = null, object p14 = null)
        {
            if (funcCode == "41") p2 = DateTime.Now.ToString("yyyyMMddHHmmss");
            var args = new[] { funcCode, p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14 };
            return string.Join("\t", args.Select(a => Convert.ToString(a)));
        }

        public string GetAndSendInfo(string port, string data) { return Send(null, null, data); }
        public string GetAndSendTcpData(string ip, string port, string data) { return Send(ip, port, data); }
        public string GetAndSendNetData(string ip, string port, string data) { return Send(ip, port, data); }

        // A reply is the command code, the serial and the answer, tab-separated.
        public int KQGetCountRecordsFromRunInfo(string info) { return int.Parse(info.Split('\t')[2]); }
        public string KQGetModRecordRunInfo(string info) { return info.Split('\t')[2]; }

        // Broadcast: "49" lists every terminal as "sn ip gateway mask port" lines; "4A" with a serial
        // gives that terminal a new address.
        public bool IpFindDervice(string ip, int port, string data, string s, int mode)
        {
            var f = data.Split('\t');
            lock (Sync)
            {
                var terms = Load();
                if (f[0] == "49")
                {
                    ipInfo = string.Concat(terms.Values.Select(t => string.Join(" ", t.Sn, t.Ip, t.Gateway, t.Mask, t.Port) + "\r\n"));
                    return ipInfo != "";
                }
                Terminal term = null;
                updatedIp = f[0] == "4A" && terms.TryGetValue(f[1], out term);
                if (updatedIp)
                {
                    term.Ip = f[2]; term.Gateway = f[3]; term.Mask = f[4]; term.Port = f[5];
                    Save(terms);
                }
                return updatedIp;
            }
        }

        // ip is null on the serial line, where the serial alone finds the terminal.
        string Send(string ip, string port, string data)
        {
            var f = data.Split('\t');
            lock (Sync)
            {
                var terms = Load();
                Terminal t;
                errCode = 0;
                if (!terms.TryGetValue(f[1], out t) || ip != null && (t.Ip != ip || t.Port != port))
                {
                    errCode = 2;
                    return "";
                }
                string answer;
                switch (f[0])
                {
                    case "40": answer = t.Records.Count.ToString(); break;
                    case "41":
                        t.ClockOffset = (long)(DateTime.ParseExact(f[2], "yyyyMMddHHmmss", null) - DateTime.Now).TotalSeconds;
                        answer = "OK"; break;
                    case "4A": t.Message = f[2]; answer = "OK"; break;
                    case "4B":
                        t.Cards.RemoveAll(c => c[0] == f[2]);
                        t.Cards.Add(new[] { f[2], f[3], f[4] });
                        answer = "OK"; break;
                    case "4E": answer = t.Records.Count.ToString(); t.Records.Clear(); break;
                    case "50":
                        answer = string.Concat(t.Records.Skip(int.Parse(f[2]) * BlockSize).Take(BlockSize).Select(r => r + " "));
                        break;
                    default: return "";
                }
                Save(terms);
                return f[0] + "\t" + f[1] + "\t" + answer;
            }
        }

        class Terminal
        {
            public string Sn, Ip, Gateway, Mask, Port, Message;
            public long ClockOffset;
            public List<string[]> Cards = new List<string[]>();
            public List<string> Records = new List<string>();
        }

        static Dictionary<string, Terminal> Load()
        {
            // A terminal fresh from the box answers on this machine's loopback address.
            if (!File.Exists(StateFile))
                File.WriteAllText(StateFile, "T\t000000000001\t127.0.0.1\t127.0.0.1\t255.0.0.0\t60000\t0\t\r\n");
            var terms = new Dictionary<string, Terminal>();
            foreach (var f in File.ReadAllLines(StateFile).Select(l => l.Split('\t')).Where(f => f.Length >= 3))
            {
                Terminal t;
                if (f[0] == "T")
                    terms[f[1]] = new Terminal { Sn = f[1], Ip = f[2], Gateway = f[3], Mask = f[4], Port = f[5], ClockOffset = long.Parse(f[6]), Message = f[7] };
                else if (terms.TryGetValue(f[1], out t))
                {
                    if (f[0] == "C") t.Cards.Add(f.Skip(2).ToArray());
                    if (f[0] == "R") t.Records.Add(f[2]);
                }
            }
            return terms;
        }

        static void Save(Dictionary<string, Terminal> terms)
        {
            var lines = new List<string>();
            foreach (var t in terms.Values)
            {
                lines.Add(string.Join("\t", "T", t.Sn, t.Ip, t.Gateway, t.Mask, t.Port, t.ClockOffset, t.Message));
                lines.AddRange(t.Cards.Select(c => "C\t" + t.Sn + "\t" + string.Join("\t", c)));
                lines.AddRange(t.Records.Select(r => "R\t" + t.Sn + "\t" + r));
            }
            File.WriteAllLines(StateFile, lines);
        }
    }
}
