// Stand-in for WMI (System.Management), which Mono lacks: its ManagementObjectSearcher.Get throws
// NotImplementedException. It answers only "SELECT * FROM Win32_DiskDrive", from the machine's own disks
// under /sys/block: Model and InterfaceType of each block device that has a device folder.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;

namespace System.Management
{
    /// <summary>One answered object: its properties by name.</summary>
    public class ManagementObject
    {
        private readonly Dictionary<string, object> properties;

        internal ManagementObject(Dictionary<string, object> properties)
        {
            this.properties = properties;
        }

        public object this[string propertyName]
        {
            get
            {
                object value;
                // An unknown property name throws ArgumentException in this stub, while
                // System.Management throws ManagementException with a not-found code.
                if (!properties.TryGetValue(propertyName, out value))
                    throw new ArgumentException("Not found: " + propertyName, "propertyName");
                return value;
            }
        }
    }

    /// <summary>Runs a WQL query; only Win32_DiskDrive is known.</summary>
    public class ManagementObjectSearcher
    {
        private const string SysBlock = "/sys/block";
        private readonly string query;

        public ManagementObjectSearcher(string queryString)
        {
            query = queryString;
        }

        public IEnumerable<ManagementObject> Get()
        {
            string[] words = (query ?? "").Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
            int from = Array.FindIndex(words, w => w.Equals("FROM", StringComparison.OrdinalIgnoreCase));
            string className = from >= 0 && from + 1 < words.Length ? words[from + 1] : "";
            // Any class other than Win32_DiskDrive throws NotSupportedException here, whereas WMI
            // answers queries on any class.
            if (!className.Equals("Win32_DiskDrive", StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException("Only Win32_DiskDrive is answered: " + query);
            return DiskDrives();
        }

        private static List<ManagementObject> DiskDrives()
        {
            var disks = new List<ManagementObject>();
            if (!Directory.Exists(SysBlock))
                return disks;
            foreach (string block in Directory.GetFileSystemEntries(SysBlock).OrderBy(b => b, StringComparer.Ordinal))
            {
                string name = Path.GetFileName(block);
                string device = Path.Combine(block, "device");
                if (name.StartsWith("loop") || name.StartsWith("zram") || name.StartsWith("ram") || !Directory.Exists(device))
                    continue;
                string model = ReadTrimmed(Path.Combine(device, "model"));
                if (model == null)
                    model = ((ReadTrimmed(Path.Combine(device, "vendor")) ?? "") + " " +
                             (ReadTrimmed(Path.Combine(block, "serial")) ?? "")).Trim();
                string subsystem = ReadLink(Path.Combine(device, "subsystem"));
                // InterfaceType is the name of the sysfs subsystem the device belongs to, not one
                // of WMI's values such as IDE, SCSI or USB.
                disks.Add(new ManagementObject(new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
                {
                    { "Model", model },
                    { "InterfaceType", subsystem == null ? "" : Path.GetFileName(subsystem) },
                }));
            }
            return disks;
        }

        private static string ReadTrimmed(string file)
        {
            return File.Exists(file) ? File.ReadAllText(file).Trim() : null;
        }

        [DllImport("libc", SetLastError = true)]
        private static extern int readlink(string path, byte[] buffer, int size);

        private static string ReadLink(string path)
        {
            var buffer = new byte[4096];
            int length = readlink(path, buffer, buffer.Length);
            return length <= 0 ? null : Encoding.UTF8.GetString(buffer, 0, length);
        }
    }
}
