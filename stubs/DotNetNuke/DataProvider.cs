// Stand-in for DotNetNuke's data provider (DotNetNuke.Data.DataProvider): runs the module's SQL on
// SQLite through Mono.Data.Sqlite, filling in the {databaseOwner} and {objectQualifier} tokens and
// mapping the T-SQL forms the module uses that SQLite lacks (TOP n, ISNULL).
using System;
using System.Data;
using System.Text.RegularExpressions;
using DotNetNuke.Framework.Providers;
using Mono.Data.Sqlite;

namespace DotNetNuke.Data {
    public class DataProvider {
        private static readonly DataProvider instance = new DataProvider();

        public static DataProvider Instance() {
            return instance;
        }

        public IDataReader ExecuteSQL(string sql, IDataParameter[] commandParameters) {
            using (SqliteConnection connection = new SqliteConnection(ProviderConfiguration.ConnectionString)) {
                connection.Open();
                using (SqliteCommand command = new SqliteCommand(ToSqlite(sql), connection)) {
                    foreach (IDataParameter parameter in commandParameters ?? new IDataParameter[0]) {
                        object value = parameter.Value ?? DBNull.Value;
                        // SQL Server cuts a string to the parameter's declared size.
                        IDbDataParameter sized = parameter as IDbDataParameter;
                        if (value is string text && sized != null && sized.Size > 0 && text.Length > sized.Size) {
                            value = text.Substring(0, sized.Size);
                        }
                        command.Parameters.Add(new SqliteParameter(parameter.ParameterName, value));
                    }
                    DataTable table = new DataTable();
                    using (IDataReader reader = command.ExecuteReader()) {
                        table.Load(reader);
                    }
                    return table.CreateDataReader();
                }
            }
        }

        /// <summary>Runs an install script: batches separated by GO lines.</summary>
        public void ExecuteScript(string script) {
            foreach (string batch in Regex.Split(script, @"^\s*GO\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase)) {
                if (batch.Trim().Length > 0) {
                    ExecuteSQL(batch, null).Dispose();
                }
            }
        }

        private static string ToSqlite(string sql) {
            sql = sql.Replace("{databaseOwner}", ProviderConfiguration.DatabaseOwner)
                     .Replace("{objectQualifier}", ProviderConfiguration.ObjectQualifier);
            sql = Regex.Replace(sql, @"\bISNULL\s*\(", "IFNULL(", RegexOptions.IgnoreCase);
            Match top = Regex.Match(sql, @"^\s*SELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase);
            if (top.Success) {
                sql = "SELECT " + sql.Substring(top.Length) + " LIMIT " + top.Groups[1].Value;
            }
            return sql;
        }
    }
}
