// A small replacement, written for this project, for the Finisar.SQLite ADO.NET provider, which
// can't be had here. It keeps the members modDatabase.vb calls and hands the work on to
// Mono.Data.Sqlite over the system's libsqlite3.
using System;
using System.Data;
using Mono.Data.Sqlite;

namespace Finisar.SQLite
{
    public class SQLiteConnection : IDisposable
    {
        private string connectionString = "";
        internal SqliteConnection Inner;

        // Finisar's "New=False" is not a Mono.Data.Sqlite keyword; "New=True" would create the file.
        public string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value ?? ""; }
        }

        public ConnectionState State
        {
            get { return Inner == null ? ConnectionState.Closed : Inner.State; }
        }

        public void Open()
        {
            var builder = new SqliteConnectionStringBuilder(connectionString);
            builder.Remove("New");
            builder.FailIfMissing = true;
            Inner = new SqliteConnection(builder.ConnectionString);
            Inner.Open();
        }

        public void Dispose()
        {
            if (Inner != null) Inner.Dispose();
            Inner = null;
        }
    }

    public class SQLiteCommand : IDisposable
    {
        public SQLiteConnection Connection { get; set; }
        public string CommandText { get; set; }

        public int ExecuteNonQuery()
        {
            using (var cmd = new SqliteCommand(CommandText, Connection.Inner))
                return cmd.ExecuteNonQuery();
        }

        // Each call above opens and closes its own statement, so none is left to release.
        public void Dispose()
        {
        }
    }

    public class SQLiteDataAdapter : IDisposable
    {
        public SQLiteCommand SelectCommand { get; private set; }

        public SQLiteDataAdapter(string sql, SQLiteConnection connection)
        {
            SelectCommand = new SQLiteCommand { CommandText = sql, Connection = connection };
        }

        public int Fill(DataSet dataSet, string srcTable)
        {
            using (var cmd = new SqliteCommand(SelectCommand.CommandText, SelectCommand.Connection.Inner))
            using (var adapter = new SqliteDataAdapter(cmd))
                return adapter.Fill(dataSet, srcTable);
        }

        public void Dispose()
        {
            SelectCommand.Dispose();
        }
    }
}
