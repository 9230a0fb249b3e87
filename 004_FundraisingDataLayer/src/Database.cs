using System;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.IO;

namespace Fundraising.DataLayer
{
    /// <summary>
    /// Database class that has static methods to make complex calls.
    /// </summary>
    public static class Database
    {
        private static string connectionString;

        #region QueryDatabase(string sql, string table)
        /// <summary>
        /// Query the database using the sql and db table passed as arguments
        /// </summary>
        /// <param name="sql">SQL Command for the SQL Server</param>
        /// <param name="table">Table for the query argument</param>
        /// <returns>A DataSet containing the search results.</returns>
        public static DataSet QueryDatabase(string sql, string table)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            SqlConnection conn = new SqlConnection();
            // A new SqlConnection always starts closed, so this check is always true.
            // ConnectionString must be set before any query method is called.
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            SqlDataAdapter dataAdapter = new SqlDataAdapter(sql, conn);
            try
            {
                dataAdapter.Fill(ds, table);
            }
            catch (SqlException e)
            {
                Console.WriteLine(e.Message);
                // Using "throw e" resets the stack trace to this line.
                throw e;
            }
            finally
            {
                conn.Close();
            }

            return ds;
        }
        #endregion

        #region QueryDataTable(string sql)
        /// <summary>
        /// Query the database using the sql and db table passed as arguments
        /// </summary>
        /// <param name="sql">SQL Command for the SQL Server</param>
        /// <returns>A DataTable containing the search results.</returns>
        public static DataTable QueryDataTable(string sql)
        {
            DataTable dt = new DataTable();
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            SqlDataAdapter dataAdapter = new SqlDataAdapter(sql, conn);
            try
            {
                dataAdapter.Fill(dt);
            }
            catch (SqlException e)
            {
                // Errors are written to the console and swallowed, so the caller gets an empty
                // table rather than an exception. QueryDatabase and GetDataTableSchema rethrow
                // instead.
                Console.WriteLine(e.Message);
            }
            finally
            {
                conn.Close();
            }

            return dt;
        }
        #endregion

        #region GetDataTableSchema(string sql)
        /// <summary>
        /// Query the database using the sql and db table passed as arguments
        /// </summary>
        /// <param name="sql">SQL Command for the SQL Server</param>
        /// <returns>A DataTable containing the table schema.</returns>
        public static DataTable GetDataTableSchema(string sql)
        {
            DataTable dt = new DataTable();
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            SqlDataAdapter dataAdapter = new SqlDataAdapter(sql, conn);
            try
            {
                // Only the column structure is filled; no rows are read into the table.
                dataAdapter.FillSchema(dt, SchemaType.Source);
            }
            catch (SqlException e)
            {
                Console.WriteLine(e.Message);
                throw e;
            }
            finally
            {
                conn.Close();
            }

            return dt;
        }
        #endregion

        #region ExecuteCommand(string sql)
        /// <summary>
        /// Execute an sql command on the database.
        /// </summary>
        /// <param name="sql">SQL Command for the SQL Server.</param>
        public static void ExecuteCommand(string sql)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            SqlCommand command = new SqlCommand();
            command.Connection = conn;
            command.CommandText = sql;

            try
            {
                command.ExecuteNonQuery();
            }
            catch (SqlException e)
            {
                // Errors are written to the console and rethrown, as QueryDatabase does, so the
                // caller does not go on as if the command ran.
                Console.WriteLine(e.Message);
                throw;
            }
            finally
            {
                command.Dispose();
                conn.Close();
            }
        }
        #endregion

        #region TestConnectionSqlServer(string server, string database, string username, string password, string security)
        /// <summary>
        /// Tests if the program can connect to an SQL Server database.
        /// </summary>
        /// <param name="server">SQL Server name or address.</param>
        /// <param name="database">Database to open.</param>
        /// <param name="username">User name to login with.</param>
        /// <param name="password">Password for the username.</param>
        /// <param name="security">Security persist info (set to false)</param>
        /// <returns>A boolean value indicating whether the connection could be made or not.</returns>
        public static bool TestConnectionSqlServer(string server, string database, string username, string password, string security)
        {
            bool returnValue;
            // The security string is parsed as an existing connection string, so any keywords it
            // holds, such as Persist Security Info or Integrated Security, are kept. The
            // properties set below replace any values it gives for the same keywords.
            SqlConnectionStringBuilder builder = new SqlConnectionStringBuilder(security);
            builder.DataSource = server ?? string.Empty;
            builder.InitialCatalog = database ?? string.Empty;
            builder.UserID = username ?? string.Empty;
            builder.Password = password ?? string.Empty;
            SqlConnection conn = new SqlConnection(builder.ConnectionString);
            try
            {
                conn.Open();
                SqlDataAdapter dataAdapter = new SqlDataAdapter("SELECT * FROM Users WHERE UserID = 1", conn);
                DataSet ds = new DataSet();
                ds.Locale = CultureInfo.CurrentCulture;
                dataAdapter.Fill(ds, "User");
                // The connection is counted as working only if the Users table exists and has
                // exactly one row with UserID 1. A login that succeeds against an empty Users
                // table still returns false.
                if (ds.Tables["User"].Rows.Count == 1)
                {
                    returnValue = true;
                }
                else
                {
                    returnValue = false;
                }

                conn.Close();
                return returnValue;
            }
            catch (SqlException e)
            {
                // Only SqlException is caught and turned into false. Other errors, such as an
                // invalid connection string, are passed on to the caller.
                Console.WriteLine(e.Message);
                return false;
            }
        }
        #endregion

        #region CreateDatabase(string server, string database, string username, string password, string security, string applicationPath, bool demo)
        /// <summary>
        /// Create a SQL Server database using the creation scripts in the application directory. 
        /// </summary>
        /// <param name="server">SQL Server name or address.</param>
        /// <param name="database">Database to create.</param>
        /// <param name="username">User name to login with.</param>
        /// <param name="password">Password for the username.</param>
        /// <param name="security">Security persist info (set to false)</param>
        /// <param name="applicationPath">Directory where the database creation scripts are.</param>
        /// <param name="demo">Fill the database with demonstration data otherwise an empty database is created.</param>
        /// <returns>A boolean value indicating whether the database could be created or not.</returns>
        public static bool CreateDatabase(string server, string database, string username, string password, string security, string applicationPath, bool demo)
        {
            // InitialCatalog is not set, so the connection opens the login's default database; the
            // target database does not exist yet and is created by the script itself.
            SqlConnectionStringBuilder builder = new SqlConnectionStringBuilder(security);
            builder.DataSource = server ?? string.Empty;
            builder.UserID = username ?? string.Empty;
            builder.Password = password ?? string.Empty;
            SqlConnection conn = new SqlConnection(builder.ConnectionString);
            try
            {
                conn.Open();
                SqlCommand command = new SqlCommand();
                command.Connection = conn;
                // The script is cut at every "GO", including one inside a word or string, because
                // SqlCommand cannot run batch separators. StringSplitOptions.RemoveEmptyEntries
                // drops only empty pieces, so whitespace-only pieces are still sent to the server.
                string[] createDatabase = script(applicationPath, database, demo).Split(new string[] { "GO" }, StringSplitOptions.RemoveEmptyEntries);

                foreach (string sql in createDatabase)
                {
                    command.CommandText = sql;
                    try
                    {
                        command.ExecuteNonQuery();
                    }
                    catch (SqlException e)
                    {
                        Console.WriteLine(e.Message);
                        // The first failing batch ends the run, and the batches already executed
                        // stay applied, so a false result can leave a partly built database.
                        return false;
                    }
                }

                return true;
            }
            catch (SqlException e)
            {
                Console.WriteLine(e.Message);
                return false;
            }
            finally
            {
                conn.Close();
            }
        }
        #endregion

        #region InsertRow(string tableName, string id, params object[] parameters)
        /// <summary>
        /// Insert a new row at the end of a table with the values in the parameters.
        /// </summary>
        /// <param name="tableName">Table in the database to add the row at the end.</param>
        /// <param name="id">The table identity which should increment and ignore the identity value.</param>
        /// <param name="parameters">An array of objects that will make up the data to insert.</param>
        /// <returns>Returns the id of the new row inserted at the end of the table.</returns>
        public static int InsertRow(string tableName, string id, params object[] parameters)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            try
            {
                SqlDataAdapter dataAdapter = new SqlDataAdapter("SELECT * FROM " + tableName, conn);
                // Only the schema is loaded, not the rows, so the DataTable holds just the one new row
                // and Update sends a single INSERT.
                dataAdapter.FillSchema(ds, SchemaType.Source, tableName);

                // The values are matched to the table's columns by position, in schema order. An
                // identity column normally comes out of FillSchema with AutoIncrement set, so a null
                // in its position lets the server assign the value.
                ds.Tables[0].Rows.Add(parameters);

                SqlCommandBuilder cb = new SqlCommandBuilder(dataAdapter);
                // Update can only issue UPDATE, INSERT or DELETE if SqlCommandBuilder can build them
                // from a SELECT on a single table that has a primary key or unique column.
                dataAdapter.UpdateCommand = cb.GetUpdateCommand();

                dataAdapter.Update(ds, tableName);

                ds.Tables.Clear();
                // The new id is taken as the highest value in the id column, not the id of the row
                // just written. If another insert happens between these two queries, that other row's
                // id is returned.
                dataAdapter = new SqlDataAdapter("SELECT TOP 1 " + id + " FROM " + tableName + " ORDER BY " + id + " DESC", conn);
                dataAdapter.Fill(ds, tableName);

                if (ds.Tables[tableName].Rows.Count == 1)
                {
                    // The id value is parsed from its string form, so it must fit in an int. On an
                    // empty table after the insert, 0 is returned instead.
                    return int.Parse(ds.Tables[tableName].Rows[0][id].ToString(), CultureInfo.CurrentCulture);
                }
                else
                {
                    return 0;
                }
            }
            finally
            {
                conn.Close();
            }
        }
        #endregion

        #region UpdateRow(string tableName, string id, params object[] parameters)
        /// <summary>
        /// Update a row in a table in the database with new data, so that each index in the parameters will be an update to the corresponding table schema.
        /// </summary>
        /// <param name="tableName">The table to update.</param>
        /// <param name="id">The id of the row to update in the table.</param>
        /// <param name="parameters">An array of objects that will update the data in the existing row.</param>
        /// <returns>Returns a true or false value.</returns>
        public static bool UpdateRow(string tableName, string id, params object[] parameters)
        {
            if (parameters == null)
            {
                // When parameters is null, the key value 0 is looked up, and the row is then
                // overwritten with just that one value.
                parameters = new object[] { 0 };
            }

            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            try
            {
                SqlDataAdapter dataAdapter = new SqlDataAdapter("SELECT * FROM " + tableName + " WHERE " + id + " = @id", conn);
                // parameters[0] is used both as the key value for the lookup and as the first column
                // of the new row data, so the id column must be the first column in the table.
                dataAdapter.SelectCommand.Parameters.AddWithValue("@id", parameters[0] ?? DBNull.Value);
                dataAdapter.Fill(ds, tableName);
                // Rows[0] throws if no row matches the id. Assigning ItemArray replaces the values
                // column by column, in order, and marks the row as modified.
                ds.Tables[0].Rows[0].ItemArray = parameters;

                SqlCommandBuilder cb = new SqlCommandBuilder(dataAdapter);
                dataAdapter.UpdateCommand = cb.GetUpdateCommand();
                dataAdapter.Update(ds, tableName);

                ds.Tables.Clear();
                return true;
            }
            finally
            {
                conn.Close();
            }
        }
        #endregion

        #region DeleteRow(string tableName, string idName, int idValue)
        /// <summary>
        /// Delete a row from a table.
        /// </summary>
        /// <param name="tableName">The table in the database to delete the row from.</param>
        /// <param name="idName">The table identity field name.</param>
        /// <param name="idValue">The table identity row to delete with the matching value.</param>
        /// <returns>Returns a true value.</returns>
        public static bool DeleteRow(string tableName, string idName, int idValue)
        {
            DataSet ds = new DataSet();
            ds.Locale = CultureInfo.CurrentCulture;
            SqlConnection conn = new SqlConnection();
            if (conn.State != System.Data.ConnectionState.Open)
            {
                conn.ConnectionString = connectionString;
                conn.Open();
            }

            try
            {
                SqlDataAdapter dataAdapter;
                SqlCommandBuilder cb;
                // idValue is an int, so it cannot change the shape of the query. tableName and idName
                // are inserted into the SQL text as they are.
                dataAdapter = new SqlDataAdapter("SELECT * FROM " + tableName + " WHERE " + idName + " = " + idValue, conn);
                dataAdapter.Fill(ds, tableName);
                // Rows[0] throws when no row has this id. Delete only marks the row; the DELETE is
                // sent by the Update call below.
                ds.Tables[0].Rows[0].Delete();

                cb = new SqlCommandBuilder(dataAdapter);
                dataAdapter.UpdateCommand = cb.GetUpdateCommand();
                dataAdapter.Update(ds, tableName);

                ds.Tables.Clear();
                return true;
            }
            finally
            {
                conn.Close();
            }
        }
        #endregion

        /// <summary>
        /// Gets or sets the connection string that contains server, user, password, and database name.
        /// </summary>
        public static string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value; }
        }

        #region script(string applicationPath, string database, bool demo)
        private static string script(string applicationPath, string database, bool demo)
        {
            StreamReader stream;
            if (demo)
            {
                stream = File.OpenText(applicationPath + "\\databaseFull.sql");
            }
            else
            {
                stream = File.OpenText(applicationPath + "\\databaseEmpty.sql");
            }

            string script = stream.ReadToEnd();
            stream.Close();
            // Every occurrence of "fundraising" in the script text is replaced, not only the
            // database name, so any table, column or string that contains that word is renamed as
            // well. The match is case-sensitive, so other spellings are left unchanged.
            script = script.Replace("fundraising", database);
            return script;
        }
        #endregion
    }
}
