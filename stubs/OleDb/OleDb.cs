// Stands in for the System.Data.OleDb classes that the upgrade tool HotelDataupgradeto5 uses (the
// framework's own throw NotImplementedException on Mono, and neither Jet nor SQL Server can be
// had). Compiled into the tool as source, so these win over the framework's classes of the same
// names; the work is done by the OleDbEngine library (stubs/OleDb/Engine) over a SQLite file.
using System.Collections.Generic;
using System.Data.Common;
using OleDbEngine;

namespace System.Data.OleDb
{
    public class OleDbConnection
    {
        internal readonly JetConnection Engine = new JetConnection();

        public OleDbConnection(string connectionString)
        {
            Engine.ConnectionString = connectionString;
        }

        public string ConnectionString
        {
            get { return Engine.ConnectionString; }
            set { Engine.ConnectionString = value; }
        }

        public ConnectionState State
        {
            get { return Engine.State; }
        }

        public void Open()
        {
            Engine.Open();
        }

        public void Close()
        {
            Engine.Close();
        }

        public OleDbTransaction BeginTransaction(IsolationLevel isolationLevel)
        {
            return new OleDbTransaction(Engine.BeginTransaction());
        }
    }

    public class OleDbTransaction
    {
        private readonly JetTransaction engine;

        internal OleDbTransaction(JetTransaction engine)
        {
            this.engine = engine;
        }

        public void Commit()
        {
            engine.Commit();
        }

        public void Rollback()
        {
            engine.Rollback();
        }
    }

    public class OleDbCommand
    {
        public string CommandText { get; set; }
        public CommandType CommandType { get; set; }
        public OleDbConnection Connection { get; set; }
        public OleDbTransaction Transaction { get; set; }

        public int ExecuteNonQuery()
        {
            if (Connection == null)
                throw new InvalidOperationException("ExecuteNonQuery: Connection property has not been initialized.");
            return Connection.Engine.ExecuteNonQuery(CommandText ?? "", new List<object>());
        }
    }

    public class OleDbConnectionStringBuilder : DbConnectionStringBuilder
    {
        public string Provider
        {
            get { return ContainsKey("Provider") ? (string)this["Provider"] : ""; }
            set { this["Provider"] = value; }
        }

        public string DataSource
        {
            get { return ContainsKey("Data Source") ? (string)this["Data Source"] : ""; }
            set { this["Data Source"] = value; }
        }
    }
}
