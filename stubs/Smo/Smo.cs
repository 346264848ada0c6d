// Stand-in for SQL Server Management Objects (SMO; the real package fails under Mono). Only the classes and members
// part 013 calls. They work through SqlClient against the server named (on this machine the SQL Server stand-in):
// the collections read the server's catalog, Create, SqlBackup and SqlRestore send the matching T-SQL.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Net;
using System.Net.Sockets;
using System.Text;
using Microsoft.SqlServer.Management.Common;

namespace Microsoft.SqlServer.Management.Common
{
	/// <summary>How a Server logs in: Windows login (LoginSecure, the default) or SQL Server login and password.</summary>
	public class ServerConnection
	{
		public ServerConnection(string serverInstance) { ServerInstance = serverInstance; }
		public string ServerInstance { get; set; }
		public bool LoginSecure { get; set; } = true;
		public string Login { get; set; } = "";
		public string Password { get; set; } = "";

		internal string ConnectionStringFor(string database)
		{
			var b = new SqlConnectionStringBuilder { DataSource = ServerInstance, InitialCatalog = database, IntegratedSecurity = LoginSecure };
			if (!LoginSecure) { b.UserID = Login; b.Password = Password; }
			return b.ConnectionString;
		}
	}

	public class ServerMessageEventArgs : EventArgs
	{
		public ServerMessageEventArgs(SqlError error) { Error = error; }
		/// <summary>The server's message, or null when it sent none.</summary>
		public SqlError Error { get; }
	}

	public delegate void ServerMessageEventHandler(object sender, ServerMessageEventArgs e);
}

namespace Microsoft.SqlServer.Management.Smo
{
	public static class SmoApplication
	{
		/// <summary>The SQL Server instances that answer the SQL Server Browser (UDP 1434): this machine's, and with
		/// localOnly false also those answering a broadcast. Columns Name (server\instance), Server, Instance, IsLocal.</summary>
		public static DataTable EnumAvailableSqlServers(bool localOnly)
		{
			var table = new DataTable("SqlServers");
			// This stub's table has only these four columns, while SMO's result also has
			// IsClustered and Version columns.
			table.Columns.Add("Name"); table.Columns.Add("Server"); table.Columns.Add("Instance"); table.Columns.Add("IsLocal", typeof(bool));
			using (var udp = new UdpClient())
			{
				udp.EnableBroadcast = true;
				udp.Client.ReceiveTimeout = 1000;
				udp.Send(new byte[] { 3 }, 1, "localhost", 1434);
				if (!localOnly) udp.Send(new byte[] { 2 }, 1, new IPEndPoint(IPAddress.Broadcast, 1434));
				var any = new IPEndPoint(IPAddress.Any, 0);
				while (true)
				{
					byte[] reply;
					try { reply = udp.Receive(ref any); }
					catch (SocketException) { break; }
					if (reply.Length < 3 || reply[0] != 5) continue;
					// Each instance: ServerName;X;InstanceName;Y;...;; (key/value pairs ending in ";;")
					foreach (var entry in Encoding.ASCII.GetString(reply, 3, reply.Length - 3).Split(new[] { ";;" }, StringSplitOptions.RemoveEmptyEntries))
					{
						var values = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
						var parts = entry.Split(';');
						for (int i = 0; i + 1 < parts.Length; i += 2) values[parts[i]] = parts[i + 1];
						if (!values.ContainsKey("ServerName")) continue;
						string server = values["ServerName"], instance = values.ContainsKey("InstanceName") ? values["InstanceName"] : "";
						string name = instance == "" || instance == "MSSQLSERVER" ? server : server + "\\" + instance;
						if (table.Select("Name = '" + name.Replace("'", "''") + "'").Length == 0)
							table.Rows.Add(name, server, instance, string.Equals(server, Environment.MachineName, StringComparison.OrdinalIgnoreCase));
					}
				}
			}
			return table;
		}
	}

	/// <summary>A collection of SMO objects, by index or by name (ignoring case, as the server does).</summary>
	public class SmoCollection<T> : IEnumerable<T> where T : NamedSmoObject
	{
		protected readonly List<T> Items = new List<T>();
		public int Count => Items.Count;
		public T this[int index] => Items[index];
		/// <summary>
		/// This stub always ignores case when looking up a name, whereas SMO compares names using
		/// the collation of the server or database.
		/// </summary>
		public T this[string name] => Items.Find(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
		public void Add(T item) { Items.Add(item); }
		public IEnumerator<T> GetEnumerator() => Items.GetEnumerator();
		IEnumerator IEnumerable.GetEnumerator() => Items.GetEnumerator();
	}

	public abstract class NamedSmoObject
	{
		public string Name { get; set; }
	}

	internal static class Sql
	{
		public static DataTable Query(string connectionString, string sql)
		{
			var t = new DataTable();
			using (var a = new SqlDataAdapter(sql, connectionString)) a.Fill(t);
			return t;
		}

		public static void Execute(string connectionString, string sql)
		{
			using (var c = new SqlConnection(connectionString))
			using (var cmd = new SqlCommand(sql, c))
			{
				c.Open();
				cmd.ExecuteNonQuery();
			}
		}

		/// <summary>A name as a bracketed T-SQL identifier.</summary>
		public static string Quote(string name) => "[" + name.Replace("]", "]]") + "]";
	}

	/// <summary>One SQL Server instance.</summary>
	public class Server : NamedSmoObject
	{
		private SmoCollection<Database> databases;
		private static readonly string[] SystemDatabases = { "master", "model", "msdb", "tempdb" };

		public Server(string name)
		{
			Name = name;
			ConnectionContext = new ServerConnection(name);
		}

		public ServerConnection ConnectionContext { get; }

		/// <summary>The databases (sys.databases); master, model, msdb and tempdb are the system databases.</summary>
		public SmoCollection<Database> Databases
		{
			get
			{
				if (databases == null)
				{
					databases = new SmoCollection<Database>();
					foreach (DataRow row in Sql.Query(ConnectionContext.ConnectionStringFor("master"), "SELECT name FROM sys.databases ORDER BY name").Rows)
						databases.Add(new Database(this, (string)row[0]) { IsSystemObject = Array.IndexOf(SystemDatabases, ((string)row[0]).ToLowerInvariant()) >= 0 });
				}
				return databases;
			}
		}
	}

	public class Database : NamedSmoObject
	{
		private SmoCollection<Table> tables;
		private SmoCollection<User> users;

		public Database(Server server, string name)
		{
			Parent = server;
			Name = name;
		}

		public Server Parent { get; }
		public bool IsSystemObject { get; internal set; }
		internal string ConnectionString => Parent.ConnectionContext.ConnectionStringFor(Name);

		public void Create()
		{
			Sql.Execute(Parent.ConnectionContext.ConnectionStringFor("master"), "CREATE DATABASE " + Sql.Quote(Name));
		}

		public SmoCollection<Table> Tables
		{
			get
			{
				if (tables == null)
				{
					tables = new SmoCollection<Table>();
					foreach (DataRow row in Sql.Query(ConnectionString, "SELECT name FROM sys.tables ORDER BY name").Rows)
						tables.Add(new Table(this, (string)row[0]));
				}
				return tables;
			}
		}

		/// <summary>The database users (sys.database_principals of type SQL user, Windows user or group).</summary>
		public SmoCollection<User> Users
		{
			get
			{
				if (users == null)
				{
					users = new SmoCollection<User>();
					foreach (DataRow row in Sql.Query(ConnectionString, "SELECT name FROM sys.database_principals WHERE type IN ('S', 'U', 'G') ORDER BY name").Rows)
						users.Add(new User { Name = (string)row[0] });
				}
				return users;
			}
		}
	}

	public class User : NamedSmoObject { }

	public class Table : NamedSmoObject
	{
		public Table(Database parent, string name)
		{
			Parent = parent;
			Name = name;
		}

		public Database Parent { get; }
		public SmoCollection<Column> Columns { get; } = new SmoCollection<Column>();
		public SmoCollection<Index> Indexes { get; } = new SmoCollection<Index>();

		/// <summary>Creates the table with its columns and, from its primary key index, its primary key constraint.</summary>
		public void Create()
		{
			var parts = new List<string>();
			foreach (var c in Columns)
				parts.Add(Sql.Quote(c.Name) + " " + c.DataType + (c.Identity ? " IDENTITY(" + c.IdentitySeed + "," + c.IdentityIncrement + ")" : "") + (c.Nullable ? " NULL" : " NOT NULL"));
			foreach (var i in Indexes)
			{
				// Indexes that are not a primary or unique key are skipped here and never created,
				// unlike SMO's Table.Create, which also creates the table's other indexes.
				if (i.IndexKeyType == IndexKeyType.None) continue;
				var keys = new List<string>();
				foreach (var k in i.IndexedColumns) keys.Add(Sql.Quote(k.Name));
				parts.Add("CONSTRAINT " + Sql.Quote(i.Name) + (i.IndexKeyType == IndexKeyType.DriPrimaryKey ? " PRIMARY KEY (" : " UNIQUE (") + string.Join(", ", keys) + ")");
			}
			Sql.Execute(Parent.ConnectionString, "CREATE TABLE " + Sql.Quote(Name) + " (" + string.Join(", ", parts) + ")");
		}
	}

	public class Column : NamedSmoObject
	{
		public Column(Table parent, string name)
		{
			Parent = parent;
			Name = name;
		}

		public Table Parent { get; }
		public DataType DataType { get; set; }
		public bool Nullable { get; set; } = true;
		public bool Identity { get; set; }
		public long IdentitySeed { get; set; } = 1;
		public long IdentityIncrement { get; set; } = 1;
	}

	/// <summary>A column's SQL Server type; ToString gives it as T-SQL.</summary>
	public class DataType
	{
		private readonly string sql;
		private DataType(string sql) { this.sql = sql; }
		public static DataType Int => new DataType("int");
		public static DataType VarChar(int maxLength) => new DataType("varchar(" + maxLength + ")");
		public override string ToString() => sql;
	}

	public enum IndexKeyType { None, DriPrimaryKey, DriUniqueKey }

	public class Index : NamedSmoObject
	{
		public Index(Table parent, string name)
		{
			Parent = parent;
			Name = name;
		}

		public Table Parent { get; }
		public IndexKeyType IndexKeyType { get; set; }
		public SmoCollection<IndexedColumn> IndexedColumns { get; } = new SmoCollection<IndexedColumn>();
	}

	public class IndexedColumn : NamedSmoObject
	{
		public IndexedColumn(Index parent, string name)
		{
			Parent = parent;
			Name = name;
		}

		public Index Parent { get; }
	}

	public enum DeviceType { LogicalDevice, Tape, File, Pipe, VirtualDevice }

	public class BackupDeviceItem
	{
		public BackupDeviceItem(string name, DeviceType deviceType)
		{
			Name = name;
			DeviceType = deviceType;
		}

		public string Name { get; }
		public DeviceType DeviceType { get; }
	}

	public class PercentCompleteEventArgs : ServerMessageEventArgs
	{
		public PercentCompleteEventArgs(SqlError error, int percent) : base(error) { Percent = percent; }
		public int Percent { get; }
	}

	public delegate void PercentCompleteEventHandler(object sender, PercentCompleteEventArgs e);

	public enum BackupActionType { Database, Files, Log }

	public enum RestoreActionType { Database, Files, OnlinePage, OnlineFiles, Log }

	/// <summary>What Backup and Restore share: the database, the devices, and the server's progress ("n percent
	/// processed.", message 3211, every PercentCompleteNotification percent) and completion messages as events.</summary>
	public abstract class BackupRestoreBase
	{
		public string Database { get; set; }
		public List<BackupDeviceItem> Devices { get; } = new List<BackupDeviceItem>();
		public int PercentCompleteNotification { get; set; } = 10;
		public event PercentCompleteEventHandler PercentComplete;
		public event ServerMessageEventHandler Complete;

		/// <summary>The devices as "DISK = @d0, ..." with their names as parameters.</summary>
		protected string DeviceList(SqlCommand cmd)
		{
			var list = new List<string>();
			foreach (var d in Devices)
			{
				string p = "@d" + list.Count;
				cmd.Parameters.AddWithValue(p, d.Name);
				list.Add((d.DeviceType == DeviceType.File ? "DISK = " : d.DeviceType == DeviceType.Tape ? "TAPE = " : "") + p);
			}
			return string.Join(", ", list);
		}

		protected void Run(Server server, SqlCommand cmd)
		{
			SqlError last = null;
			using (var c = new SqlConnection(server.ConnectionContext.ConnectionStringFor("master")))
			{
				c.InfoMessage += (s, e) =>
				{
					foreach (SqlError err in e.Errors)
					{
						last = err;
						int percent;
						if (err.Number == 3211 && int.TryParse(err.Message.Split(' ')[0], out percent))
							PercentComplete?.Invoke(this, new PercentCompleteEventArgs(err, percent));
					}
				};
				cmd.Connection = c;
				cmd.CommandTimeout = 0;
				c.Open();
				cmd.ExecuteNonQuery();
			}
			Complete?.Invoke(this, new ServerMessageEventArgs(last));
		}
	}

	public class Backup : BackupRestoreBase
	{
		public BackupActionType Action { get; set; }
		public bool Incremental { get; set; }
		public bool Initialize { get; set; }

		public void SqlBackup(Server srv)
		{
			using (var cmd = new SqlCommand())
			{
				cmd.CommandText = "BACKUP " + (Action == BackupActionType.Log ? "LOG " : "DATABASE ") + Sql.Quote(Database) + " TO " + DeviceList(cmd)
					+ " WITH " + (Initialize ? "INIT" : "NOINIT") + (Incremental ? ", DIFFERENTIAL" : "") + ", STATS = " + PercentCompleteNotification;
				Run(srv, cmd);
			}
		}
	}

	public class Restore : BackupRestoreBase
	{
		public RestoreActionType Action { get; set; }

		public void SqlRestore(Server srv)
		{
			using (var cmd = new SqlCommand())
			{
				cmd.CommandText = "RESTORE " + (Action == RestoreActionType.Log ? "LOG " : "DATABASE ") + Sql.Quote(Database) + " FROM " + DeviceList(cmd)
					+ " WITH STATS = " + PercentCompleteNotification;
				Run(srv, cmd);
			}
		}
	}
}
