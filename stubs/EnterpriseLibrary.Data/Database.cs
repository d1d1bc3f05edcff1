// Stand-in for Enterprise Library's Data block (Microsoft.Practices.EnterpriseLibrary.Data),
// which no registry serves. It holds only the members that BL and CALRAZO call and hands every
// call on to the ADO.NET provider that the connection string's providerName names.
using System;
using System.Configuration;
using System.Data;
using System.Data.Common;
using System.Reflection;

namespace Microsoft.Practices.EnterpriseLibrary.Data
{
    public static class DatabaseFactory
    {
        /// <summary>Opens the database of the connection string with this name.</summary>
        public static Database CreateDatabase(string name)
        {
            ConnectionStringSettings settings = ConfigurationManager.ConnectionStrings[name];
            if (settings == null)
            {
                throw new ConfigurationErrorsException("No connection string named '" + name + "'.");
            }
            return new Database(settings.ConnectionString, DbProviderFactories.GetFactory(settings.ProviderName));
        }
    }

    public class Database
    {
        private readonly string connectionString;
        private readonly DbProviderFactory factory;

        public Database(string connectionString, DbProviderFactory factory)
        {
            this.connectionString = connectionString;
            this.factory = factory;
        }

        public DbCommand GetStoredProcCommand(string storedProcedureName)
        {
            DbCommand command = factory.CreateCommand();
            command.CommandText = storedProcedureName;
            command.CommandType = CommandType.StoredProcedure;
            return command;
        }

        public void AddInParameter(DbCommand command, string name, DbType dbType, object value)
        {
            DbParameter parameter = command.CreateParameter();
            parameter.ParameterName = name;
            parameter.DbType = dbType;
            parameter.Direction = ParameterDirection.Input;
            parameter.Value = value ?? DBNull.Value;
            command.Parameters.Add(parameter);
        }

        /// <summary>
        /// Runs the command and returns every result set in order (Table, Table1, ...). A procedure
        /// parameter that the caller left out is sent as NULL, which the procedure takes as its default.
        /// </summary>
        public DataSet ExecuteDataSet(DbCommand command)
        {
            using (DbConnection connection = factory.CreateConnection())
            {
                connection.ConnectionString = connectionString;
                connection.Open();
                command.Connection = connection;
                if (command.CommandType == CommandType.StoredProcedure)
                {
                    AddLeftOutParameters(command, connection);
                }
                DbDataAdapter adapter = factory.CreateDataAdapter();
                adapter.SelectCommand = command;
                DataSet result = new DataSet();
                adapter.Fill(result);
                return result;
            }
        }

        private void AddLeftOutParameters(DbCommand command, DbConnection connection)
        {
            DbCommand derived = factory.CreateCommand();
            derived.CommandText = command.CommandText;
            derived.CommandType = CommandType.StoredProcedure;
            derived.Connection = connection;
            // The provider's command builder knows how to list a procedure's parameters.
            MethodInfo derive = factory.CreateCommandBuilder().GetType().GetMethod("DeriveParameters",
                BindingFlags.Public | BindingFlags.Static, null, new[] { derived.GetType() }, null);
            derive.Invoke(null, new object[] { derived });
            foreach (DbParameter parameter in derived.Parameters)
            {
                if (parameter.Direction != ParameterDirection.Input || Contains(command, parameter.ParameterName))
                {
                    continue;
                }
                DbParameter missing = command.CreateParameter();
                missing.ParameterName = Bare(parameter.ParameterName);
                missing.Value = DBNull.Value;
                command.Parameters.Add(missing);
            }
        }

        private static bool Contains(DbCommand command, string name)
        {
            foreach (DbParameter parameter in command.Parameters)
            {
                if (string.Equals(Bare(parameter.ParameterName), Bare(name), StringComparison.OrdinalIgnoreCase))
                {
                    return true;
                }
            }
            return false;
        }

        private static string Bare(string name)
        {
            return name.TrimStart('@', '?');
        }
    }
}
