// Stand-in for the Nitgen fingerprint SDK (NBioBSPCOMLib, a PC fingerprint reader and its search engine),
// which cannot be had on this machine. It holds only what the program's NSDK module calls.
// The reader: the finger placed on it is the text of the file named by the environment variable
// NBIOBSP_READER (default: nbiobsp_reader.txt in the temp folder); no file or an empty one is no finger.
// The search engine loads a fingerprint database file (one enrolled finger a line: <userID>|<FIR text>)
// and matches a FIR text against it by the share of equal characters at equal positions.
using System;
using System.Collections.Generic;
using System.IO;

namespace NBioBSPCOMLib
{
    /// <summary>Error codes of the stand-in; 0 is success.</summary>
    public static class NBioBSPError
    {
        public const int None = 0;
        public const int DeviceNotOpened = 1;
        public const int NoFinger = 2;
        public const int FileNotFound = 3;
        public const int DatabaseNotLoaded = 4;
        public const int InvalidParameter = 5;
        public const int NoMatch = 6;
    }

    /// <summary>The SDK's main object: the reader device, the capture part and the search engine.</summary>
    public class NBioBSP
    {
        public NBioBSP()
        {
            Device = new NBioBSPDevice();
            Extraction = new NBioBSPExtraction(Device);
            Search = new NBioBSPSearch();
        }

        public NBioBSPDevice Device { get; private set; }
        public NBioBSPExtraction Extraction { get; private set; }
        public NBioBSPSearch Search { get; private set; }
    }

    /// <summary>The fingerprint reader.</summary>
    public class NBioBSPDevice
    {
        internal bool IsOpen { get; private set; }

        /// <summary>Path of the file that plays the reader's glass.</summary>
        internal string ReaderPath
        {
            get
            {
                string path = Environment.GetEnvironmentVariable("NBIOBSP_READER");
                return string.IsNullOrEmpty(path) ? Path.Combine(Path.GetTempPath(), "nbiobsp_reader.txt") : path;
            }
        }

        public int Open()
        {
            IsOpen = true;
            return NBioBSPError.None;
        }
    }

    /// <summary>Reads the finger placed on the reader as FIR text.</summary>
    public class NBioBSPExtraction
    {
        private readonly NBioBSPDevice device;

        internal NBioBSPExtraction(NBioBSPDevice device)
        {
            this.device = device;
        }

        public string TextFIR { get; private set; }

        public int Capture()
        {
            TextFIR = "";
            if (!device.IsOpen)
                return NBioBSPError.DeviceNotOpened;
            string path = device.ReaderPath;
            string finger = File.Exists(path) ? File.ReadAllText(path).Trim() : "";
            if (finger.Length == 0)
                return NBioBSPError.NoFinger;
            TextFIR = finger;
            return NBioBSPError.None;
        }
    }

    /// <summary>Search engine over a loaded fingerprint database file.</summary>
    public class NBioBSPSearch
    {
        private List<KeyValuePair<string, string>> fingers;

        public string UserID { get; private set; }

        public int LoadDB(string file)
        {
            if (string.IsNullOrEmpty(file) || !File.Exists(file))
                return NBioBSPError.FileNotFound;
            var loaded = new List<KeyValuePair<string, string>>();
            foreach (string line in File.ReadAllLines(file))
            {
                int bar = line.IndexOf('|');
                if (bar <= 0)
                    continue;
                string fir = line.Substring(bar + 1).Trim();
                if (fir.Length > 0)
                    loaded.Add(new KeyValuePair<string, string>(line.Substring(0, bar).Trim(), fir));
            }
            fingers = loaded;
            return NBioBSPError.None;
        }

        /// <summary>
        /// Finds the enrolled finger most like textFIR. Security level 1..9 sets the least score taken:
        /// 0.5 + 0.05 * level (level 5 takes 0.75).
        /// </summary>
        public int Identify(string textFIR, int securityLevel)
        {
            UserID = "";
            if (fingers == null)
                return NBioBSPError.DatabaseNotLoaded;
            if (string.IsNullOrEmpty(textFIR) || securityLevel < 1 || securityLevel > 9)
                return NBioBSPError.InvalidParameter;
            double threshold = 0.5 + 0.05 * securityLevel;
            double best = 0;
            foreach (var finger in fingers)
            {
                double score = Similarity(textFIR, finger.Value);
                if (score >= threshold && score > best)
                {
                    best = score;
                    UserID = finger.Key;
                }
            }
            return UserID.Length > 0 ? NBioBSPError.None : NBioBSPError.NoMatch;
        }

        private static double Similarity(string a, string b)
        {
            int longer = Math.Max(a.Length, b.Length);
            int shorter = Math.Min(a.Length, b.Length);
            int same = 0;
            for (int i = 0; i < shorter; i++)
                if (a[i] == b[i])
                    same++;
            return longer == 0 ? 0 : (double)same / longer;
        }
    }
}
