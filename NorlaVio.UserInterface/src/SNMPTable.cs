/*
 * Walks an SNMP agent's subtree and shows the result in a grid. Main reads the host, community and
 * subtree from its arguments. Walk sends SNMP v1 GetNext requests over UDP one at a time, each
 * built by GetNextRequest from the OID the previous answer returned, and ParseResponse decodes
 * each reply into one SNMPValue. The walk stops at the first reply outside the subtree, at an
 * error status or at the end-of-MIB marker. A receive timeout surfaces as a SocketException.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Windows.Forms;

using DevExpress.XtraEditors;

namespace NorlaVio.UserInterface
{
    /// <summary>One value read from an SNMP agent.</summary>
    public class SNMPValue
    {
        public string Oid { get; set; }
        public string Value { get; set; }
    }

    /// <summary>
    /// Reads a subtree of an SNMP agent (SNMP v1 get-next walk over UDP port 161) and lists it.
    /// Arguments: host, community, and the subtree as a dotted OID or one of the names
    /// "system", "interfaces" or "host" (host resources).
    /// </summary>
    public class SNMPTable : DialogForm
    {
        /// <summary>
        /// Keys match case-insensitively, so "System" or "HOST" also resolve; any other root is
        /// used as a dotted OID.
        /// </summary>
        private static readonly Dictionary<string, string> Subtrees = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            { "system", "1.3.6.1.2.1.1" }, { "interfaces", "1.3.6.1.2.1.2" }, { "host", "1.3.6.1.2.1.25" }
        };

        public SNMPTable(string title, List<SNMPValue> values)
        {
            this.Text = title;
            this.FormBorderStyle = FormBorderStyle.Sizable;
            AddGrid(values, 400, "Oid", "Value");
            AddButton("Close", DialogResult.Cancel, null);
        }

        public static void Main(string[] args)
        {
            // Arguments are positional, so a subtree cannot be given without also giving a
            // community.
            string host = args.Length > 0 ? args[0] : "localhost";
            string community = args.Length > 1 ? args[1] : "public";
            string root = args.Length > 2 ? args[2] : "system";
            string oid;
            if (!Subtrees.TryGetValue(root, out oid))
            {
                oid = root;
            }
            List<SNMPValue> values;
            try
            {
                // The 2000 ms timeout applies to each reply. A host that never answers ends in a
                // SocketException caught below, and then no table is shown.
                values = Walk(host, community, oid, 2000);
            }
            catch (SocketException ex)
            {
                XtraMessageBox.Show("No SNMP answer from " + host + ": " + ex.Message, "SNMP");
                return;
            }
            using (SNMPTable table = new SNMPTable("SNMP " + host + " " + root, values))
            {
                table.ShowDialog();
            }
        }

        public static List<SNMPValue> Walk(string host, string community, string rootOid, int timeoutMs)
        {
            List<SNMPValue> values = new List<SNMPValue>();
            using (UdpClient udp = new UdpClient())
            {
                udp.Client.ReceiveTimeout = timeoutMs;
                udp.Connect(host, 161);
                string oid = rootOid;
                // Each request gets a new ID, and the bound of 9999 requests caps a walk on an
                // agent that never leaves the subtree.
                for (int requestId = 1; requestId < 10000; requestId++)
                {
                    byte[] request = GetNextRequest(community, requestId, oid);
                    udp.Send(request, request.Length);
                    IPEndPoint from = null;
                    byte[] response = udp.Receive(ref from);
                    string nextOid, value;
                    // The prefix test includes the dot, so a sibling such as 1.3.6.1.2.1.10 is not
                    // taken as inside 1.3.6.1.2.1.1.
                    if (!ParseResponse(response, out nextOid, out value) || !nextOid.StartsWith(rootOid + "."))
                    {
                        break;
                    }
                    values.Add(new SNMPValue { Oid = nextOid, Value = value });
                    oid = nextOid;
                }
            }
            return values;
        }

        #region BER encoding

        /// <summary>
        /// Uses the short length form up to 127 bytes. Otherwise it writes 0x82 followed by two
        /// length bytes, so 200 bytes gives 82 00 C8.
        /// </summary>
        private static byte[] Tlv(byte tag, byte[] content)
        {
            List<byte> b = new List<byte> { tag };
            if (content.Length < 128)
            {
                b.Add((byte)content.Length);
            }
            else
            {
                b.Add(0x82);
                b.Add((byte)(content.Length >> 8));
                b.Add((byte)content.Length);
            }
            b.AddRange(content);
            return b.ToArray();
        }

        private static byte[] Concat(params byte[][] parts)
        {
            List<byte> b = new List<byte>();
            foreach (byte[] p in parts)
            {
                b.AddRange(p);
            }
            return b.ToArray();
        }

        private static byte[] Integer(int value)
        {
            byte[] be = BitConverter.GetBytes(value);
            Array.Reverse(be);
            int skip = 0;
            // Leading 00 is dropped while the next byte's top bit is clear, and leading FF while
            // it is set, keeping at least one byte. So 1 gives 02 01 01, 128 gives 02 02 00 80,
            // and -1 gives 02 01 FF.
            while (skip < 3 && ((be[skip] == 0 && (be[skip + 1] & 0x80) == 0) || (be[skip] == 0xFF && (be[skip + 1] & 0x80) != 0)))
            {
                skip++;
            }
            byte[] content = new byte[4 - skip];
            Array.Copy(be, skip, content, 0, content.Length);
            return Tlv(0x02, content);
        }

        private static byte[] Oid(string dotted)
        {
            string[] parts = dotted.Split('.');
            // The first two arcs share one byte as 40*first+second, so 1.3 becomes 43; the OID
            // needs at least two arcs.
            List<byte> b = new List<byte> { (byte)(int.Parse(parts[0]) * 40 + int.Parse(parts[1])) };
            for (int i = 2; i < parts.Length; i++)
            {
                uint n = uint.Parse(parts[i]);
                List<byte> sub = new List<byte> { (byte)(n & 0x7F) };
                // Later arcs are written base 128, most significant group first, with the top bit
                // set on every byte but the last, so 300 becomes 82 2C.
                while ((n >>= 7) > 0)
                {
                    sub.Insert(0, (byte)(0x80 | (n & 0x7F)));
                }
                b.AddRange(sub);
            }
            return Tlv(0x06, b.ToArray());
        }

        public static byte[] GetNextRequest(string community, int requestId, string oid)
        {
            byte[] varbind = Tlv(0x30, Concat(Oid(oid), new byte[] { 0x05, 0x00 }));
            // The GetNext PDU (tag A1) holds the request ID, an error status of 0 and an error
            // index of 0, then the binding list, whose one binding pairs the OID with NULL.
            byte[] pdu = Tlv(0xA1, Concat(Integer(requestId), Integer(0), Integer(0), Tlv(0x30, varbind)));
            // Version 0 is SNMP v1; the community goes in as an OCTET STRING.
            return Tlv(0x30, Concat(Integer(0), Tlv(0x04, Encoding.ASCII.GetBytes(community)), pdu));
        }

        /// <summary>
        /// Reads a tag and a length and leaves pos at the first content byte. Callers add the
        /// returned length to skip a value, or add nothing to step into a constructed one.
        /// </summary>
        private static int ReadTlv(byte[] data, ref int pos, out byte tag)
        {
            tag = data[pos++];
            int len = data[pos++];
            if ((len & 0x80) != 0)
            {
                int count = len & 0x7F;
                len = 0;
                while (count-- > 0)
                {
                    len = (len << 8) | data[pos++];
                }
            }
            return len;
        }

        /// <summary>Reads the first variable of a get-response; false on an error status or end of the MIB.</summary>
        public static bool ParseResponse(byte[] data, out string oid, out string value)
        {
            oid = value = null;
            int pos = 0;
            byte tag;
            ReadTlv(data, ref pos, out tag);                      // message
            pos += ReadTlv(data, ref pos, out tag);               // version
            pos += ReadTlv(data, ref pos, out tag);               // community
            ReadTlv(data, ref pos, out tag);                      // PDU
            pos += ReadTlv(data, ref pos, out tag);               // request id
            int len = ReadTlv(data, ref pos, out tag);            // error status
            // The error status is taken from its last content byte.
            int error = data[pos + len - 1];
            pos += len;
            pos += ReadTlv(data, ref pos, out tag);               // error index
            ReadTlv(data, ref pos, out tag);                      // varbind list
            ReadTlv(data, ref pos, out tag);                      // varbind
            len = ReadTlv(data, ref pos, out tag);                // name
            // The first OID byte splits back into two arcs, so 43 gives 1.3.
            StringBuilder sb = new StringBuilder((data[pos] / 40) + "." + (data[pos] % 40));
            uint n = 0;
            for (int i = pos + 1; i < pos + len; i++)
            {
                // Seven bits are gathered per byte until a byte with the top bit clear ends the
                // arc, reversing what Oid does.
                n = (n << 7) | (uint)(data[i] & 0x7F);
                if ((data[i] & 0x80) == 0)
                {
                    sb.Append('.').Append(n);
                    n = 0;
                }
            }
            pos += len;
            oid = sb.ToString();
            len = ReadTlv(data, ref pos, out tag);                // value
            // An error status or the end-of-MIB tag 82 makes the result false, though oid is
            // already set.
            if (error != 0 || tag == 0x82)
            {
                return false;
            }
            if (tag == 0x04)
            {
                value = Encoding.ASCII.GetString(data, pos, len);
            }
            else if (tag == 0x02 || tag == 0x41 || tag == 0x42 || tag == 0x43 || tag == 0x46)
            {
                // INTEGER, Counter, Gauge, TimeTicks and Counter64 contents are read as one
                // big-endian number, so 01 00 gives 256.
                long v = 0;
                for (int i = 0; i < len; i++)
                {
                    v = (v << 8) | data[pos + i];
                }
                value = v.ToString();
            }
            else
            {
                // Any other type is shown as hyphen-separated hex pairs.
                value = BitConverter.ToString(data, pos, len);
            }
            return true;
        }

        #endregion
    }
}
