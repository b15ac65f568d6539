// Stand-in for Microsoft SQL Server: turns the T-SQL forms the NorlaVio code sends into SQLite SQL
// (SET @x = SCOPE_IDENTITY(), TOP n, + string concatenation, !< and !>, N'...' literals; the schema script's
// IDENTITY keys and (max) lengths). [brackets] and @parameters are SQLite syntax already.
using System;
using System.Collections.Generic;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
	public static class TSql
	{
		/// <summary>String literals, quoted names and comments: the text in which nothing is translated.</summary>
		static readonly Regex Quoted = new Regex(@"'(?:[^']|'')*'|\[[^\]]*\]|""[^""]*""|--[^\n]*|/\*.*?\*/", RegexOptions.Singleline);
		public static readonly Regex SetIdentity = new Regex(@"^\s*SET\s+(@\w+)\s*=\s*(?:SCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY)\s*$", RegexOptions.IgnoreCase);
		static readonly Regex SetIdentityInBatch = new Regex(@"\bSET\s+@\w+\s*=\s*(?:SCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY)", RegexOptions.IgnoreCase);
		static readonly Regex Top = new Regex(@"\bSELECT(\s+DISTINCT)?\s+TOP\s*\(?\s*(\d+)\s*\)?", RegexOptions.IgnoreCase);

		public class Segment { public bool Code; public string Text; }

		public static List<Segment> Lex(string sql)
		{
			var list = new List<Segment>();
			int pos = 0;
			foreach (Match m in Quoted.Matches(sql))
			{
				if (m.Index > pos) list.Add(new Segment { Code = true, Text = sql.Substring(pos, m.Index - pos) });
				if (!m.Value.StartsWith("--") && !m.Value.StartsWith("/*")) list.Add(new Segment { Code = false, Text = m.Value });
				pos = m.Index + m.Length;
			}
			if (pos < sql.Length) list.Add(new Segment { Code = true, Text = sql.Substring(pos) });
			return list;
		}

		/// <summary>Splits a batch into statements at semicolons, and before each SET @x = SCOPE_IDENTITY().</summary>
		public static List<string> Split(string batch)
		{
			var statements = new List<string>();
			var current = new StringBuilder();
			foreach (Segment s in Lex(batch))
			{
				if (!s.Code) { current.Append(s.Text); continue; }
				string text = SetIdentityInBatch.Replace(s.Text, m => ";" + m.Value);
				string[] parts = text.Split(';');
				for (int i = 0; i < parts.Length; i++)
				{
					if (i > 0) { statements.Add(current.ToString()); current.Clear(); }
					current.Append(parts[i]);
				}
			}
			statements.Add(current.ToString());
			return statements.FindAll(x => x.Trim().Length > 0);
		}

		/// <summary>Translates one statement. isStringParam tells whether a parameter holds text, so that + next
		/// to it concatenates. parameters receives the @names the statement uses.</summary>
		public static string Translate(string statement, Func<string, bool> isStringParam, List<string> parameters)
		{
			List<Segment> segs = Lex(statement);
			string limit = null;
			var sb = new StringBuilder();
			for (int i = 0; i < segs.Count; i++)
			{
				Segment s = segs[i];
				if (!s.Code) { sb.Append(s.Text); continue; }
				string t = s.Text.Replace("!<", ">=").Replace("!>", "<=");
				t = Top.Replace(t, m => { limit = m.Groups[2].Value; return "SELECT" + m.Groups[1].Value + " "; });
				if (i + 1 < segs.Count && segs[i + 1].Text.StartsWith("'"))
					t = Regex.Replace(t, @"(?<![\w@])[Nn]$", "");
				var code = new StringBuilder();
				for (int j = 0; j < t.Length; j++)
				{
					if (t[j] != '+') { code.Append(t[j]); continue; }
					string left = t.Substring(0, j).TrimEnd(), right = t.Substring(j + 1).TrimStart();
					bool l = left.Length == 0 ? i > 0 && segs[i - 1].Text.StartsWith("'") : IsStringParam(Regex.Match(left, @"@\w+$"), isStringParam);
					bool r = right.Length == 0 ? i + 1 < segs.Count && segs[i + 1].Text.StartsWith("'") : IsStringParam(Regex.Match(right, @"^@\w+"), isStringParam);
					code.Append(l || r ? "||" : "+");
				}
				t = code.ToString();
				foreach (Match m in Regex.Matches(t, @"(?<![@\w])@\w+"))
					if (parameters != null && !parameters.Contains(m.Value)) parameters.Add(m.Value);
				sb.Append(t);
			}
			string sql = sb.ToString().TrimEnd();
			return limit == null ? sql : sql + " LIMIT " + limit;
		}

		static bool IsStringParam(Match m, Func<string, bool> isStringParam)
		{
			return m.Success && isStringParam != null && isStringParam(m.Value);
		}

		/// <summary>The schema script's forms: int IDENTITY(1,1) NOT NULL PRIMARY KEY becomes SQLite's rowid key, and
		/// type lengths words (decimal(18, 4) becomes decimal_18_4) because SQLite's reader drops a declared type's brackets;
		/// text compares case-insensitively, as under SQL Server's default collation.</summary>
		public static string TranslateDdl(string statement)
		{
			var sb = new StringBuilder();
			foreach (Segment s in Lex(statement))
			{
				if (!s.Code) { sb.Append(s.Text); continue; }
				string t = Regex.Replace(s.Text, @"\b(?:big)?int\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(?:\s+NOT\s+NULL)?\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase);
				sb.Append(Regex.Replace(t, @"\b(n?varchar|n?char|varbinary|binary|decimal|numeric|float)\s*\(\s*(\d+|max)\s*(?:,\s*(\d+)\s*)?\)",
					m => m.Groups[1].Value + "_" + m.Groups[2].Value + (m.Groups[3].Success ? "_" + m.Groups[3].Value : "")
						+ (m.Groups[1].Value.ToLowerInvariant().EndsWith("char") ? " COLLATE NOCASE" : ""), RegexOptions.IgnoreCase));
			}
			return Translate(sb.ToString(), null, null);
		}
	}
}
