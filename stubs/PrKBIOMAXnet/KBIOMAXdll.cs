// Stand-in for the K-BIOMAX terminal driver PrKBIOMAXnet (a device that cannot be had here). It
// plays the terminal over UDP on this machine: OpenPortUDP listens on the local port it is given
// and turns each datagram it receives ("KEY|<key>", "TRACK|<track>", "FP|<ins>|<data>",
// "UART|<num>|<ins>|<data>") into the matching event; the display and output commands are sent
// as text ("DISPLAY|<text>", "OUTPUT|<port>|<time>", ...) to the terminal's address, so a person
// or a test can play the terminal with any UDP tool. Only the members the program calls are here.
// Its events reach the caller through the project's own event provider (DaldaTor) and sink
// helper (PrKBIOMAXctl): this object is the connection point container they advise.
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Threading;
using PrKBIOMAXctl;

namespace PrKBIOMAXnet
{
    public class KBIOMAXdll : IConnectionPointContainer, IConnectionPoint
    {
        readonly DaldaTor.__KBIOMAXdll_EventProvider m_Provider;
        readonly SynchronizationContext m_Context;
        readonly Dictionary<int, __KBIOMAXctl> m_Sinks = new Dictionary<int, __KBIOMAXctl>();
        int m_LastCookie;
        UdpClient m_Udp;
        IPEndPoint m_Terminal;

        public KBIOMAXdll()
        {
            // Events are posted to the thread that creates the object (the form's UI thread).
            m_Context = SynchronizationContext.Current;
            m_Provider = new DaldaTor.__KBIOMAXdll_EventProvider(this);
        }

        public event __KBIOMAXctl_OnKeyEventHandler OnKey
        {
            add { m_Provider.OnKey += value; }
            remove { m_Provider.OnKey -= value; }
        }

        public event __KBIOMAXctl_OnTrackEventHandler OnTrack
        {
            add { m_Provider.OnTrack += value; }
            remove { m_Provider.OnTrack -= value; }
        }

        public event __KBIOMAXctl_AnsInputFPEventHandler AnsInputFP
        {
            add { m_Provider.AnsInputFP += value; }
            remove { m_Provider.AnsInputFP -= value; }
        }

        public event __KBIOMAXctl_AnsInputUARTEventHandler AnsInputUART
        {
            add { m_Provider.AnsInputUART += value; }
            remove { m_Provider.AnsInputUART -= value; }
        }

        /// <summary>
        /// Remembers ip:remotePort as the terminal and listens on localPort. Returns 0 when open,
        /// 1 when the address is bad or the port cannot be bound.
        /// </summary>
        public byte OpenPortUDP(string ip, int remotePort, int localPort)
        {
            UdpClient old = m_Udp;
            m_Udp = null;
            if (old != null)
            {
                old.Close();
            }
            UdpClient udp = null;
            try
            {
                m_Terminal = new IPEndPoint(IPAddress.Parse(ip), remotePort);
                udp = new UdpClient(AddressFamily.InterNetwork);
                // Mono turns address reuse on for every socket; off, a port already in use fails.
                udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, false);
                udp.Client.Bind(new IPEndPoint(IPAddress.Any, localPort));
            }
            catch (Exception e) when (e is ArgumentException || e is FormatException || e is SocketException)
            {
                if (udp != null)
                {
                    udp.Close();
                }
                return 1;
            }
            m_Udp = udp;
            Thread thread = new Thread(() => Receive(udp));
            thread.IsBackground = true;
            thread.Start();
            return 0;
        }

        public byte SetUpBIOMAX2(byte mode)
        {
            return Send("SETUP|BIOMAX2");
        }

        public byte SetUpKBIO2(byte mode)
        {
            return Send("SETUP|KBIO2");
        }

        public byte ActivateDigitalOutput(byte port, byte time)
        {
            return Send("OUTPUT|" + port + "|" + time);
        }

        public byte ActivateRelay(byte relay, int time)
        {
            return Send("RELAY|" + relay + "|" + time);
        }

        public byte WriteDisplay(string text)
        {
            return Send("DISPLAY|" + text);
        }

        byte Send(string text)
        {
            UdpClient udp = m_Udp;
            if (udp == null)
            {
                return 1;
            }
            byte[] data = Encoding.UTF8.GetBytes(text);
            try
            {
                udp.Send(data, data.Length, m_Terminal);
            }
            catch (Exception e) when (e is SocketException || e is ObjectDisposedException)
            {
                return 1;
            }
            return 0;
        }

        /// <summary>
        /// Runs on the background thread until the socket is closed.
        /// </summary>
        void Receive(UdpClient udp)
        {
            IPEndPoint from = null;
            while (true)
            {
                byte[] data;
                try
                {
                    data = udp.Receive(ref from);
                }
                catch (Exception e) when (e is SocketException || e is ObjectDisposedException)
                {
                    return;
                }
                string[] f = Encoding.UTF8.GetString(data).Split('|');
                if (f[0] == "KEY" && f.Length == 2)
                {
                    string key = f[1];
                    Raise(sink => sink.OnKey(ref key));
                }
                else if (f[0] == "TRACK" && f.Length == 2)
                {
                    string track = f[1];
                    Raise(sink => sink.OnTrack(ref track));
                }
                else if (f[0] == "FP" && f.Length == 3)
                {
                    string ins = f[1], fpData = f[2];
                    Raise(sink => sink.AnsInputFP(ref ins, ref fpData));
                }
                else if (f[0] == "UART" && f.Length == 4 && byte.TryParse(f[1], out byte num))
                {
                    string ins = f[2], uartData = f[3];
                    Raise(sink => sink.AnsInputUART(ref num, ref ins, ref uartData));
                }
            }
        }

        /// <summary>
        /// Calls the notification on every advised sink, on the creator's thread when it has a
        /// synchronization context.
        /// </summary>
        void Raise(Action<__KBIOMAXctl> call)
        {
            SendOrPostCallback run = state =>
            {
                List<__KBIOMAXctl> sinks;
                lock (m_Sinks)
                {
                    sinks = new List<__KBIOMAXctl>(m_Sinks.Values);
                }
                foreach (__KBIOMAXctl sink in sinks)
                {
                    call(sink);
                }
            };
            if (m_Context != null)
            {
                m_Context.Post(run, null);
            }
            else
            {
                run(null);
            }
        }

        // IConnectionPointContainer: one connection point, for the terminal's notifications.

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__KBIOMAXctl).GUID)
            {
                // CONNECT_E_NOCONNECTION
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200));
            }
            ppCP = this;
        }

        // IConnectionPoint

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = typeof(__KBIOMAXctl).GUID;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            __KBIOMAXctl sink = (__KBIOMAXctl)pUnkSink;
            lock (m_Sinks)
            {
                pdwCookie = ++m_LastCookie;
                m_Sinks.Add(pdwCookie, sink);
            }
        }

        public void Unadvise(int dwCookie)
        {
            lock (m_Sinks)
            {
                m_Sinks.Remove(dwCookie);
            }
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }
    }
}
