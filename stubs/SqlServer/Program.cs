// TdsServer: a stand-in for Microsoft SQL Server, for running and testing this project where no
// SQL Server can be had. It listens on 127.0.0.1 and speaks TDS 7.4 as the managed
// System.Data.SqlClient (Mono 6.8) does: pre-login (no encryption), login (any SQL login is
// accepted; integrated security is not), SQL batches, RPC (sp_executesql with typed parameters,
// stored procedures by name with output parameters and return status), several result sets,
// row counts, errors with SQL Server's numbers, transactions. Each database (catalog) is one
// SQLite file <data>/<name>.db; T-SQL is rewritten to SQLite statement by statement, and
// procedures created with CREATE PROCEDURE are kept in the database and interpreted.
//
// Usage:
//   mono TdsServer.exe [--port 14330] [--data DIR] [--database IVR5] [--script FILE.sql] [--reset]
//                      [--load-only] [--verbose]
//     --port N        TCP port on 127.0.0.1 (default 14330)
//     --data DIR      folder of the database files (default ./data); DIR/<catalog>.db
//     --database NAME catalog the script is loaded into (default IVR5)
//     --script FILE   T-SQL script (GO separates batches) run into the catalog when its file does
//                     not exist yet (or always with --reset, which deletes the file first)
//     --load-only     load the script and exit (exit code 1 if a batch failed)
//     --verbose       print every request
// Connection string: "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x"
// It prints "listening on 127.0.0.1:PORT" when ready.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace TdsServer
{
    internal static class Program
    {
        public const string ProductVersion = "11.0.2100.60";
        public const string VersionText = "SQL Server stand-in (TDS over SQLite) - 11.0.2100.60 (X64)";

        sealed class ConsoleSink : ISink
        {
            public void Result(ResultSet rs) { }
            public void Done(byte curCmd, long? count, bool inProc) { }
            public void Info(int number, string message) { Console.WriteLine(message); }
            public void DatabaseChanged(string oldDb, string newDb) { }
        }

        static int Main(string[] args)
        {
            int port = 14330; string data = "data", database = "IVR5", script = null;
            bool reset = false, loadOnly = false;
            for (int i = 0; i < args.Length; i++)
            {
                switch (args[i])
                {
                    case "--port": port = int.Parse(args[++i]); break;
                    case "--data": data = args[++i]; break;
                    case "--database": database = args[++i]; break;
                    case "--script": script = args[++i]; break;
                    case "--reset": reset = true; break;
                    case "--load-only": loadOnly = true; break;
                    case "--verbose": TdsConnection.Verbose = true; break;
                    default: Console.Error.WriteLine("unknown option " + args[i]); return 2;
                }
            }
            Directory.CreateDirectory(data);
            Session.DataDir = Path.GetFullPath(data);
            int failed = 0;
            if (script != null)
            {
                var path = Session.DbPath(database);
                if (reset) foreach (var f in new[] { path, path + "-wal", path + "-shm" }) if (File.Exists(f)) File.Delete(f);
                if (!File.Exists(path))
                {
                    failed = LoadScript(database, File.ReadAllText(script));
                    Console.WriteLine("loaded " + script + " into " + path + (failed > 0 ? " with " + failed + " failed batch(es)" : ""));
                }
            }
            if (loadOnly) return failed > 0 ? 1 : 0;
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("listening on 127.0.0.1:" + port);
            while (true)
            {
                var c = listener.AcceptTcpClient();
                c.NoDelay = true;
                var conn = new TdsConnection(c);
                new Thread(conn.Run) { IsBackground = true }.Start();
            }
        }

        static int LoadScript(string database, string text)
        {
            int failed = 0, n = 0;
            using (var s = new Session(database, 50) { Sink = new ConsoleSink() })
            {
                foreach (var batch in Lexer.SplitGo(text))
                {
                    n++;
                    try { s.ExecuteBatch(batch); }
                    catch (TsqlError e)
                    {
                        failed++;
                        var head = batch.Trim(); if (head.Length > 120) head = head.Substring(0, 120);
                        Console.Error.WriteLine("batch " + n + " failed: " + e.Message + "\n  " + head.Replace("\n", "\n  "));
                        if (s.TranCount > 0) s.Tran("ROLLBACK");
                    }
                }
            }
            return failed;
        }
    }
}
