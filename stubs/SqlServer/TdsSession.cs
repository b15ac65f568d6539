// Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.4 without encryption
// (PRELOGIN, LOGIN7 for any user, SQL batches, RPC sp_executesql with output parameters, attention), answering
// with result sets, row counts and errors the way SqlClient reads them. The SQL runs on the SQLite file.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServerStandIn
{
	/// <summary>A column or parameter type as it goes on the wire: INTN, BITN, FLTN, DATETIMN, DECIMALN, NVARCHAR or
	/// BIGVARBINARY; Max = sent in chunks (nvarchar(max), varbinary(max)).</summary>
	public class ColType
	{
		public byte Tds; public int Len; public byte Prec, Scale; public bool Max;
		public static ColType Int(int len) { return new ColType { Tds = 0x26, Len = len }; }
		public static readonly ColType Bit = new ColType { Tds = 0x68, Len = 1 };
		public static readonly ColType Float = new ColType { Tds = 0x6D, Len = 8 };
		public static readonly ColType DateTime = new ColType { Tds = 0x6F, Len = 8 };
		public static ColType Decimal(int prec, int scale) { return new ColType { Tds = 0x6A, Len = 17, Prec = (byte)prec, Scale = (byte)scale }; }
		public static ColType NVarChar(int chars) { return new ColType { Tds = 0xE7, Len = chars * 2, Max = chars <= 0 || chars > 4000 }; }
		public static ColType VarBinary(int len) { return new ColType { Tds = 0xA5, Len = len, Max = len <= 0 || len > 8000 }; }

		/// <summary>From a declared column type of the schema (lengths as words: nvarchar_50, decimal_18_4, varbinary_max).</summary>
		public static ColType FromDeclared(string decl)
		{
			string d = decl.ToLowerInvariant();
			int n = -1;
			var m = System.Text.RegularExpressions.Regex.Match(d, @"_(\d+)(?:_(\d+))?");
			if (m.Success) n = int.Parse(m.Groups[1].Value);
			if (d.Contains("max")) n = -1;
			if (d.StartsWith("bigint")) return Int(8);
			if (d.StartsWith("smallint")) return Int(2);
			if (d.StartsWith("tinyint")) return Int(1);
			if (d.StartsWith("int")) return Int(4);
			if (d.StartsWith("bit")) return Bit;
			if (d.Contains("date") || d.Contains("time")) return DateTime;
			if (d.StartsWith("smallmoney")) return Decimal(10, 4);
			if (d.StartsWith("money")) return Decimal(19, 4);
			if (d.StartsWith("decimal") || d.StartsWith("numeric"))
				return m.Success ? Decimal(n, m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : 0) : Decimal(18, 0);
			if (d.StartsWith("float") || d.StartsWith("real") || d.StartsWith("double")) return Float;
			if (d.Contains("binary") || d.StartsWith("image") || d.StartsWith("blob")) return VarBinary(d.StartsWith("image") ? -1 : n);
			return NVarChar(d.Contains("text") ? -1 : n);
		}
	}

	public class Param { public string Name; public bool Output; public ColType Type; public object Value; }

	class SqlError : Exception
	{
		public int Number;
		public SqlError(int number, string message) : base(message) { Number = number; }
	}

	public class TdsSession
	{
		const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttn = 0x20;
		static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // SQL_Latin1_General_CP1_CI_AS
		static readonly System.DateTime Epoch1900 = new System.DateTime(1900, 1, 1);

		readonly TcpClient client;
		readonly Stream net;
		SqliteConnection db;
		int packetSize = 4096;
		byte packetId;
		string database = "NorlaVio";

		public TdsSession(TcpClient client)
		{
			this.client = client;
			net = client.GetStream();
		}

		public void Run()
		{
			try
			{
				using (client)
				using (db = new SqliteConnection(Program.ConnectionString))
				{
					db.Open();
					while (true)
					{
						byte type;
						byte[] message = ReadMessage(out type);
						if (message == null) return;
						switch (type)
						{
							case 0x12: PreLogin(); break;
							case 0x10: Login(message); break;
							case 0x01: Batch(message); break;
							case 0x03: Rpc(message); break;
							// Attention gets an immediate DONE_ATTN, but each request has already
							// run to its end before the next message is read, so nothing is
							// cancelled, unlike SQL Server, which stops the running request.
							case 0x06: Send(Done(new Tds(), 0xFD, DoneAttn, 0, 0)); break;
							default:
								var w = new Tds();
								// Any other request type, such as bulk load or transaction
								// manager, gets error 50000 here, where SQL Server would carry it
								// out.
								Error(w, 50000, "request type " + type + " is not supported by the SQL Server stand-in");
								Send(Done(w, 0xFD, DoneError, 0, 0));
								break;
						}
					}
				}
			}
			catch (IOException) { }
			catch (Exception e) { Console.Error.WriteLine(e); }
		}

		#region Packets

		byte[] ReadMessage(out byte type)
		{
			type = 0;
			var body = new MemoryStream();
			var header = new byte[8];
			while (true)
			{
				if (!ReadFull(header)) return null;
				type = header[0];
				var data = new byte[((header[2] << 8) | header[3]) - 8];
				if (!ReadFull(data)) return null;
				body.Write(data, 0, data.Length);
				if ((header[1] & 0x01) != 0) return body.ToArray();
			}
		}

		bool ReadFull(byte[] buffer)
		{
			for (int got = 0; got < buffer.Length;)
			{
				int n = net.Read(buffer, got, buffer.Length - got);
				if (n <= 0) return false;
				got += n;
			}
			return true;
		}

		void Send(Tds w, byte type = 0x04)
		{
			byte[] data = w.ToArray();
			int chunk = packetSize - 8, pos = 0;
			do
			{
				int n = Math.Min(chunk, data.Length - pos);
				bool last = pos + n >= data.Length;
				var packet = new byte[n + 8];
				packet[0] = type;
				packet[1] = (byte)(last ? 0x01 : 0x00);
				packet[2] = (byte)((n + 8) >> 8);
				packet[3] = (byte)(n + 8);
				packet[6] = ++packetId;
				Buffer.BlockCopy(data, pos, packet, 8, n);
				net.Write(packet, 0, packet.Length);
				pos += n;
			} while (pos < data.Length);
			net.Flush();
		}

		#endregion

		#region Login

		void PreLogin()
		{
			var w = new Tds();
			// option, offset and length (big-endian) of VERSION, ENCRYPTION, INSTOPT, THREADID, MARS, then the data
			byte[][] options = { new byte[] { 9, 0, 0x0B, 0xB8, 0, 0 }, new byte[] { 2 /* ENCRYPT_NOT_SUP */ }, new byte[] { 0 }, new byte[4], new byte[] { 0 } };
			int offset = options.Length * 5 + 1;
			for (int i = 0; i < options.Length; i++)
			{
				w.U8((byte)i);
				w.U8((byte)(offset >> 8)); w.U8((byte)offset);
				w.U8(0); w.U8((byte)options[i].Length);
				offset += options[i].Length;
			}
			w.U8(0xFF);
			foreach (byte[] o in options) w.Bytes(o);
			Send(w);
		}

		void Login(byte[] m)
		{
			int requested = BitConverter.ToInt32(m, 8);
			string name = Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, 68), BitConverter.ToUInt16(m, 70) * 2);
			// The database name from login is taken as it stands, with no check that it exists,
			// and is only echoed back; every query runs on the one SQLite file whatever the name.
			if (name.Length > 0) database = name;
			var w = new Tds();
			w.Token(0xE3, t => { t.U8(1); t.BVarChar(database); t.BVarChar("master"); });
			w.Token(0xE3, t => { t.U8(7); t.U8(5); t.Bytes(Collation); t.U8(0); });
			w.Token(0xAD, t =>
			{
				t.U8(1);
				t.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 });
				t.BVarChar("Microsoft SQL Server");
				// version 9.00: SqlClient's GetSchema("Databases") then sends its plain query on master..sysdatabases
				t.Bytes(new byte[] { 9, 0, 0x0B, 0xB8 });
			});
			int size = requested >= 512 && requested <= 32767 ? requested : packetSize;
			w.Token(0xE3, t => { t.U8(4); t.BVarChar(size.ToString()); t.BVarChar(packetSize.ToString()); });
			Send(Done(w, 0xFD, 0, 0, 0));
			packetSize = size;
		}

		#endregion

		#region Requests

		void Batch(byte[] m)
		{
			int headers = BitConverter.ToInt32(m, 0);
			Execute(Encoding.Unicode.GetString(m, headers, m.Length - headers), new List<Param>(), false);
		}

		void Rpc(byte[] m)
		{
			var r = new BinaryReader(new MemoryStream(m));
			r.ReadBytes(r.ReadInt32() - 4);
			ushort nameLength = r.ReadUInt16();
			string proc = nameLength == 0xFFFF ? "#" + r.ReadUInt16() : Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2));
			r.ReadUInt16();
			var parameters = new List<Param>();
			while (r.BaseStream.Position < m.Length && m[r.BaseStream.Position] != 0x80 && m[r.BaseStream.Position] != 0xFF)
			{
				var p = new Param { Name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)) };
				p.Output = (r.ReadByte() & 0x01) != 0;
				p.Value = ReadValue(r, out p.Type);
				parameters.Add(p);
			}
			// Only sp_executesql, called by name or by procedure id 10 and given at least one
			// parameter, is run; SQL Server would run other stored procedures, which get error
			// 2812 here.
			if ((proc != "#10" && !proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)) || parameters.Count == 0)
			{
				var w = new Tds();
				Error(w, 2812, "Could not find stored procedure '" + proc + "'.");
				Send(Done(w, 0xFE, DoneError, 0, 0));
				return;
			}
			string sql = Convert.ToString(parameters[0].Value);
			// The second parameter, the @params declaration, is skipped unparsed, so types come
			// only from each value's own TYPE_INFO, unlike SQL Server, which reads the
			// declaration.
			Execute(sql, parameters.GetRange(Math.Min(2, parameters.Count), Math.Max(0, parameters.Count - 2)), true);
		}

		/// <summary>Runs the statements one by one; a failing statement ends the request with an ERROR token.</summary>
		void Execute(string sql, List<Param> parameters, bool rpc)
		{
			var w = new Tds();
			byte done = rpc ? (byte)0xFF : (byte)0xFD;
			long? identity = null;
			try
			{
				foreach (string statement in TSql.Split(sql))
				{
					var set = TSql.SetIdentity.Match(statement);
					if (set.Success)
					{
						// Both SCOPE_IDENTITY() and @@IDENTITY take last_insert_rowid() from the
						// last INSERT in this request that changed rows, and give NULL if there
						// was none, even where SQL Server would still hold an identity from an
						// earlier batch.
						Find(parameters, set.Groups[1].Value).Value = identity;
						continue;
					}
					// SET options such as NOCOUNT ON are dropped without effect, so row counts are
					// still sent, where SQL Server under NOCOUNT ON leaves them out of its DONE
					// tokens.
					if (System.Text.RegularExpressions.Regex.IsMatch(statement, @"^\s*SET\s+\w+\s+(ON|OFF)\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
						continue;
					var names = new List<string>();
					// master..sysdatabases becomes one row for the login's database, with dbid 1
					// and no creation date, where SQL Server lists every database.
					string text = TSql.Translate(System.Text.RegularExpressions.Regex.Replace(statement, @"\bmaster\.\.sysdatabases\b",
						"(SELECT '" + database.Replace("'", "''") + "' AS name, 1 AS dbid, NULL AS crdate)", System.Text.RegularExpressions.RegexOptions.IgnoreCase), n => Find(parameters, n).Value is string, names);
					using (var cmd = new SqliteCommand(text, db))
					{
						foreach (string n in names)
							cmd.Parameters.AddWithValue(n, ToSqlite(Find(parameters, n).Value));
						using (SqliteDataReader reader = cmd.ExecuteReader())
						{
							if (reader.FieldCount > 0)
							{
								int rows = ResultSet(w, reader);
								Done(w, done, DoneMore | DoneCount, 0xC1, rows);
								continue;
							}
							while (reader.Read()) { }
							string verb = statement.TrimStart().Split(' ', '\t', '\r', '\n')[0].ToUpperInvariant();
							ushort cmdCode = verb == "INSERT" ? (ushort)0xC3 : verb == "DELETE" ? (ushort)0xC4 : verb == "UPDATE" ? (ushort)0xC5 : (ushort)0;
							int count = reader.RecordsAffected;
							if (cmdCode == 0xC3 && count > 0)
								using (var last = new SqliteCommand("SELECT last_insert_rowid()", db)) identity = (long)last.ExecuteScalar();
							Done(w, done, (ushort)(DoneMore | (cmdCode != 0 ? DoneCount : 0)), cmdCode, Math.Max(count, 0));
						}
					}
				}
			}
			catch (Exception e)
			{
				var ex = e as SqliteException;
				string msg = ex != null ? System.Text.RegularExpressions.Regex.Replace(ex.Message, @"^SQLite Error \d+: '(.*)'\.$", "$1", System.Text.RegularExpressions.RegexOptions.Singleline) : e.Message;
				// Error numbers are guessed from SQLite's message text, and the message keeps
				// SQLite's wording; any failure that matches none of these becomes 50000.
				int number = e is SqlError ? ((SqlError)e).Number : msg.Contains("no such table") ? 208 : msg.Contains("no such column") ? 207
					: msg.Contains("syntax error") ? 102 : msg.Contains("UNIQUE constraint") ? 2627 : 50000;
				Error(w, number, msg);
				Send(Done(w, rpc ? (byte)0xFE : (byte)0xFD, DoneError, 0, 0));
				return;
			}
			if (rpc)
			{
				// The return status is always 0.
				w.U8(0x79); w.I32(0);
				for (int i = 0; i < parameters.Count; i++)
				{
					Param p = parameters[i];
					if (!p.Output) continue;
					w.U8(0xAC); w.U16((ushort)(i + 2)); w.BVarChar(p.Name); w.U8(1); w.I32(0); w.U16(1);
					TypeInfo(w, p.Type);
					WriteValue(w, p.Type, p.Value);
				}
				Send(Done(w, 0xFE, 0, 0, 0));
			}
			else
				Send(Done(w, 0xFD, 0, 0, 0));
		}

		static Param Find(List<Param> parameters, string name)
		{
			Param p = parameters.Find(x => string.Equals(x.Name.TrimStart('@'), name.TrimStart('@'), StringComparison.OrdinalIgnoreCase));
			if (p == null) throw new SqlError(137, "Must declare the scalar variable \"" + name + "\".");
			return p;
		}

		/// <summary>COLMETADATA and ROW tokens; the column types come from the declared types of the schema, or from the
		/// values of an expression column.</summary>
		int ResultSet(Tds w, SqliteDataReader reader)
		{
			var rows = new List<object[]>();
			while (reader.Read())
			{
				var row = new object[reader.FieldCount];
				reader.GetValues(row);
				rows.Add(row);
			}
			var types = new ColType[reader.FieldCount];
			w.U8(0x81); w.U16((ushort)types.Length);
			for (int i = 0; i < types.Length; i++)
			{
				string decl = null;
				try { decl = reader.GetDataTypeName(i); } catch (Exception) { }
				// Where SQLite gives only a storage class or no type, the type comes from the
				// values, so a column that holds only NULLs, or that has no rows, is sent as int.
				types[i] = decl == null || decl == "INTEGER" || decl == "REAL" || decl == "TEXT" || decl == "BLOB" ? FromValues(rows, i) : ColType.FromDeclared(decl);
				w.I32(0); w.U16(1);
				TypeInfo(w, types[i]);
				w.BVarChar(reader.GetName(i));
			}
			foreach (object[] row in rows)
			{
				w.U8(0xD1);
				for (int i = 0; i < types.Length; i++) WriteValue(w, types[i], row[i]);
			}
			return rows.Count;
		}

		static ColType FromValues(List<object[]> rows, int i)
		{
			ColType type = null;
			foreach (object[] row in rows)
			{
				object v = row[i];
				if (v is long) type = (long)v >= int.MinValue && (long)v <= int.MaxValue && (type == null || type.Len == 4) ? ColType.Int(4) : ColType.Int(8);
				else if (v is double) return ColType.Float;
				else if (v is string) return ColType.NVarChar(-1);
				else if (v is byte[]) return ColType.VarBinary(-1);
			}
			return type ?? ColType.Int(4);
		}

		#endregion

		#region Tokens and values

		static Tds Done(Tds w, byte token, ushort status, ushort cmd, long count)
		{
			w.U8(token); w.U16(status); w.U16(cmd); w.U64((ulong)count);
			return w;
		}

		static void Error(Tds w, int number, string message)
		{
			w.Token(0xAA, t =>
			{
				t.I32(number); t.U8(1); t.U8(16);
				t.U16((ushort)message.Length); t.Bytes(Encoding.Unicode.GetBytes(message));
				t.BVarChar("127.0.0.1"); t.BVarChar(""); t.I32(1);
			});
		}

		static void TypeInfo(Tds w, ColType t)
		{
			w.U8(t.Tds);
			switch (t.Tds)
			{
				case 0x6A: w.U8(17); w.U8(t.Prec); w.U8(t.Scale); break;
				case 0xE7: w.U16(t.Max ? (ushort)0xFFFF : (ushort)t.Len); w.Bytes(Collation); break;
				case 0xA5: w.U16(t.Max ? (ushort)0xFFFF : (ushort)t.Len); break;
				default: w.U8((byte)t.Len); break;
			}
		}

		static void WriteValue(Tds w, ColType t, object v)
		{
			if (v == null || v is DBNull)
			{
				if (t.Max) w.U64(ulong.MaxValue);
				else if (t.Tds == 0xE7 || t.Tds == 0xA5) w.U16(0xFFFF);
				else w.U8(0);
				return;
			}
			var inv = CultureInfo.InvariantCulture;
			switch (t.Tds)
			{
				case 0x26:
					long n = Convert.ToInt64(v, inv);
					w.U8((byte)t.Len);
					for (int i = 0; i < t.Len; i++) w.U8((byte)(n >> (8 * i)));
					break;
				case 0x68:
					w.U8(1);
					w.U8((byte)(v is string ? (bool.Parse((string)v) ? 1 : 0) : Convert.ToInt64(v, inv) != 0 ? 1 : 0));
					break;
				case 0x6D:
					w.U8(8); w.Bytes(BitConverter.GetBytes(Convert.ToDouble(v, inv)));
					break;
				case 0x6F:
					System.DateTime d = v is System.DateTime ? (System.DateTime)v : System.DateTime.Parse(Convert.ToString(v, inv), inv);
					int days = (d.Date - Epoch1900).Days;
					long ticks = (long)Math.Round((d - d.Date).TotalMilliseconds * 0.3);
					if (ticks >= 300L * 86400) { days++; ticks = 0; }
					w.U8(8); w.I32(days); w.I32((int)ticks);
					break;
				case 0x6A:
					decimal dec = Math.Round(Convert.ToDecimal(v, inv), t.Scale);
					BigInteger big = new BigInteger(Math.Abs(dec) * (decimal)Math.Pow(10, t.Scale));
					byte[] mag = big.ToByteArray();
					w.U8(17); w.U8((byte)(dec < 0 ? 0 : 1));
					for (int i = 0; i < 16; i++) w.U8(i < mag.Length ? mag[i] : (byte)0);
					break;
				default:
					byte[] bytes = t.Tds == 0xA5 && v is byte[] ? (byte[])v : t.Tds == 0xA5 ? Encoding.UTF8.GetBytes(Convert.ToString(v, inv))
						: Encoding.Unicode.GetBytes(v is double ? ((double)v).ToString("R", inv) : Convert.ToString(v, inv));
					if (t.Max)
					{
						w.U64((ulong)bytes.Length);
						if (bytes.Length > 0) { w.I32(bytes.Length); w.Bytes(bytes); }
						w.I32(0);
					}
					else { w.U16((ushort)bytes.Length); w.Bytes(bytes); }
					break;
			}
		}

		/// <summary>An RPC parameter's TYPE_INFO and value, as SqlClient sends them.</summary>
		static object ReadValue(BinaryReader r, out ColType type)
		{
			byte tds = r.ReadByte();
			switch (tds)
			{
				case 0x1F: type = ColType.Int(4); return null;
				case 0x30: type = ColType.Int(1); return (long)r.ReadByte();
				case 0x34: type = ColType.Int(2); return (long)r.ReadInt16();
				case 0x38: type = ColType.Int(4); return (long)r.ReadInt32();
				case 0x7F: type = ColType.Int(8); return r.ReadInt64();
				case 0x32: type = ColType.Bit; return r.ReadByte() != 0;
				case 0x3B: type = ColType.Float; return (double)r.ReadSingle();
				case 0x3E: type = ColType.Float; return r.ReadDouble();
				case 0x3D: type = ColType.DateTime; return ReadDateTime(r, 8);
				case 0x26:
				case 0x68:
				case 0x6D:
				case 0x6E:
				case 0x6F:
				case 0x24:
				{
					int max = r.ReadByte(), len = r.ReadByte();
					type = tds == 0x26 ? ColType.Int(max) : tds == 0x68 ? ColType.Bit : tds == 0x6D ? ColType.Float : tds == 0x6F ? ColType.DateTime
						: tds == 0x6E ? ColType.Decimal(19, 4) : ColType.NVarChar(36);
					if (len == 0) return null;
					switch (tds)
					{
						case 0x26: return len == 1 ? r.ReadByte() : len == 2 ? r.ReadInt16() : len == 4 ? r.ReadInt32() : r.ReadInt64();
						case 0x68: return r.ReadByte() != 0;
						case 0x6D: return len == 4 ? (double)r.ReadSingle() : r.ReadDouble();
						case 0x6F: return ReadDateTime(r, len);
						// A uniqueidentifier is passed on as text and typed nvarchar(36), so as an
						// output parameter it would go back as text.
						case 0x24: return new Guid(r.ReadBytes(16)).ToString();
						default:
							long money = len == 4 ? r.ReadInt32() : ((long)r.ReadInt32() << 32) | r.ReadUInt32();
							return money / 10000m;
					}
				}
				case 0x6A:
				case 0x6C:
				{
					r.ReadByte();
					byte prec = r.ReadByte(), scale = r.ReadByte();
					type = ColType.Decimal(prec, scale);
					int len = r.ReadByte();
					if (len == 0) return null;
					bool positive = r.ReadByte() == 1;
					byte[] mag = r.ReadBytes(len - 1);
					Array.Resize(ref mag, mag.Length + 1);
					decimal value = (decimal)new BigInteger(mag) / (decimal)Math.Pow(10, scale);
					return positive ? value : -value;
				}
				case 0xE7:
				case 0xEF:
				case 0xA7:
				case 0xAF:
				case 0xA5:
				case 0xAD:
				{
					ushort max = r.ReadUInt16();
					bool text = tds != 0xA5 && tds != 0xAD;
					if (text) r.ReadBytes(5);
					type = text ? ColType.NVarChar(max == 0xFFFF ? -1 : max / (tds == 0xE7 || tds == 0xEF ? 2 : 1)) : ColType.VarBinary(max == 0xFFFF ? -1 : max);
					byte[] data;
					if (max == 0xFFFF) data = ReadPlp(r);
					else
					{
						ushort len = r.ReadUInt16();
						data = len == 0xFFFF ? null : r.ReadBytes(len);
					}
					return data == null ? null : !text ? data : (object)(tds == 0xE7 || tds == 0xEF ? Encoding.Unicode : Encoding.Latin1).GetString(data);
				}
				case 0x63:
				case 0x23:
				case 0x22:
				{
					r.ReadInt32();
					if (tds != 0x22) r.ReadBytes(5);
					type = tds == 0x22 ? ColType.VarBinary(-1) : ColType.NVarChar(-1);
					int len = r.ReadInt32();
					if (len == -1) return null;
					byte[] data = r.ReadBytes(len);
					return tds == 0x22 ? data : (object)(tds == 0x63 ? Encoding.Unicode : Encoding.Latin1).GetString(data);
				}
				default:
					// Types not listed here, such as date, time, datetime2 or datetimeoffset, get
					// error 8016, where SQL Server would accept them.
					throw new SqlError(8016, "parameter type 0x" + tds.ToString("X2") + " is not supported by the SQL Server stand-in");
			}
		}

		static byte[] ReadPlp(BinaryReader r)
		{
			if (r.ReadUInt64() == ulong.MaxValue) return null;
			var data = new MemoryStream();
			for (int chunk = r.ReadInt32(); chunk > 0; chunk = r.ReadInt32()) data.Write(r.ReadBytes(chunk), 0, chunk);
			return data.ToArray();
		}

		static System.DateTime ReadDateTime(BinaryReader r, int len)
		{
			if (len == 4) return Epoch1900.AddDays(r.ReadUInt16()).AddMinutes(r.ReadUInt16());
			int days = r.ReadInt32();
			uint ticks = r.ReadUInt32();
			return Epoch1900.AddDays(days).AddTicks((long)Math.Round(ticks * 10000000.0 / 300));
		}

		/// <summary>Values as SQLite stores them: bits as 0/1, dates as sortable text, decimals as numbers.</summary>
		static object ToSqlite(object v)
		{
			if (v == null) return DBNull.Value;
			if (v is bool) return (bool)v ? 1L : 0L;
			if (v is System.DateTime) return ((System.DateTime)v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
			if (v is decimal) return (double)(decimal)v;
			return v;
		}

		#endregion
	}

	/// <summary>Little-endian token writer.</summary>
	public class Tds : MemoryStream
	{
		public void U8(byte b) { WriteByte(b); }
		public void U16(ushort v) { Bytes(BitConverter.GetBytes(v)); }
		public void I32(int v) { Bytes(BitConverter.GetBytes(v)); }
		public void U64(ulong v) { Bytes(BitConverter.GetBytes(v)); }
		public void Bytes(byte[] b) { Write(b, 0, b.Length); }
		public void BVarChar(string s) { U8((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

		/// <summary>A token with a two-byte length before its body.</summary>
		public void Token(byte token, Action<Tds> body)
		{
			var t = new Tds();
			body(t);
			U8(token); U16((ushort)t.Length); Bytes(t.ToArray());
		}
	}
}
