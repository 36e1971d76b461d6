using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Mono.Data.Sqlite;
using Xunit;

// The tool's window and the OleDb replacement's open files are shared, so tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace HotelDataupgradeto5.Tests
{
    /// <summary>
    /// The upgrade tool's jobs through its window: upgrade a version-3 database (an Access file, a
    /// SQL Server catalog) to the shipped version-5 schema, refuse a version-5 one, find the host,
    /// pick a file. A version-3 database is the shipped schema without 3_version5.sql.
    /// </summary>
    public class UpgradeTests : IDisposable
    {
        private static readonly string TestFolder = AppDomain.CurrentDomain.BaseDirectory;
        private readonly List<string> messages = new List<string>();
        private readonly Frm_main window = new Frm_main();
        private System.Windows.Forms.Timer answering;

        public UpgradeTests()
        {
            window.Show();
        }

        public void Dispose()
        {
            if (answering != null) answering.Dispose();
            window.Dispose();
        }

        /// <summary>A database from Database/*.sql (version 3 leaves out 3_version5.sql), with a
        /// permission and a stock line of a folio.</summary>
        private static string NewDatabase(string file, bool version5)
        {
            File.Delete(file);
            string sql = string.Concat(Directory.GetFiles(Path.Combine(TestFolder, "Database"), "*.sql")
                .OrderBy(f => f).Where(f => version5 || !f.EndsWith("version5.sql")).Select(File.ReadAllText));
            sql += "INSERT INTO Permission (Personcode, Formname, Canopen) VALUES ('001', 'Frm_sale', 1);"
                 + "INSERT INTO Salestlink (Docno, Roomcode, Item, Stcode) VALUES ('FO0001', '101', 1, 'B01');";
            Execute(file, sql);
            return file;
        }

        private static string TempFile()
        {
            string folder = Path.Combine(Path.GetTempPath(), "HotelDataupgradeto5.Tests", Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            return Path.Combine(folder, "BradaRen.mdb");
        }

        private static object Execute(string file, string sql)
        {
            using (var connection = new SqliteConnection("Data Source=" + file))
            {
                connection.Open();
                using (SqliteCommand command = connection.CreateCommand())
                {
                    command.CommandText = sql;
                    return command.ExecuteScalar();
                }
            }
        }

        /// <summary>Every table and view, column by column: "view View_salest.Saleday DATETIME".</summary>
        private static List<string> Shape(string file)
        {
            var shape = new List<string>();
            using (var connection = new SqliteConnection("Data Source=" + file + ";FailIfMissing=True"))
            {
                connection.Open();
                var objects = new List<string>();
                using (SqliteCommand command = connection.CreateCommand())
                {
                    command.CommandText = "SELECT type, name FROM sqlite_master WHERE type IN ('table', 'view') ORDER BY name";
                    using (SqliteDataReader reader = command.ExecuteReader())
                        while (reader.Read()) objects.Add(reader.GetString(0) + " " + reader.GetString(1));
                    foreach (string item in objects)
                    {
                        command.CommandText = "PRAGMA table_info(\"" + item.Split(' ')[1] + "\")";
                        using (SqliteDataReader reader = command.ExecuteReader())
                            while (reader.Read()) shape.Add(item + "." + reader.GetString(1) + " " + reader.GetString(2).ToUpperInvariant());
                    }
                }
            }
            return shape;
        }

        /// <summary>Closes each message box that opens (noting its text) and hands file dialogs the file.</summary>
        private void Answer(string file = null)
        {
            var seen = new HashSet<Form>();
            answering = new System.Windows.Forms.Timer { Interval = 50 };
            answering.Tick += (s, e) =>
            {
                foreach (Form shown in Application.OpenForms.Cast<Form>().ToList())
                {
                    if (!shown.Visible || !shown.Modal || !seen.Add(shown)) continue;
                    shown.BeginInvoke(new Action(() =>
                    {
                        FieldInfo owner = shown.GetType().GetField("owner", BindingFlags.Instance | BindingFlags.NonPublic);
                        var dialog = owner == null ? null : owner.GetValue(shown) as FileDialog;
                        if (dialog != null)
                        {
                            const BindingFlags flags = BindingFlags.Instance | BindingFlags.NonPublic;
                            ((ComboBox)typeof(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog)).Text = file;
                            ((Button)typeof(FileDialog).GetField("openSaveButton", flags).GetValue(dialog)).PerformClick();
                            return;
                        }
                        FieldInfo text = shown.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic);
                        messages.Add(text == null ? shown.Name : (string)text.GetValue(shown));
                        shown.Close();
                    }));
                }
            };
            answering.Start();
        }

        [Theory]
        [InlineData(false)]
        [InlineData(true)]
        public void UpgradesAVersion3DatabaseToTheShippedVersion5(bool sqlServer)
        {
            string file = NewDatabase(sqlServer ? Path.Combine(TestFolder, "Hotel3.mdb") : TempFile(), false);
            string version5 = NewDatabase(TempFile(), true);
            if (sqlServer)
            {
                window.LabelDbtype.Text = "MS SQL Server";
                window.TxtServerName.Text = "localhost";
                window.TxtDBName.Text = "Hotel3";
                window.TxtUsername.Text = "sa";
            }
            else
            {
                window.LabelDbtype.Text = "MS Access";
                window.TxtAccData.Text = file;
            }
            Answer();
            window.BtnConnect.PerformClick();

            Assert.Equal(new[] { "Upgrade Database OK ! " }, messages);
            Assert.Equal(Shape(version5), Shape(file));
            Assert.Equal(new DateTime(2010, 1, 1), Execute(file, "SELECT Saleday FROM Salestlink"));
            Assert.Equal(true, Execute(file, "SELECT Candesign FROM Permission"));
        }

        [Fact]
        public void AVersion5DatabaseReportsTheFailureAndStaysAsItWas()
        {
            string file = NewDatabase(TempFile(), true);
            List<string> before = Shape(file);
            window.LabelDbtype.Text = "MS Access";
            window.TxtAccData.Text = file;
            Answer();
            window.BtnConnect.PerformClick();

            Assert.Single(messages);
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล เนื่องจาก ", messages[0]);
            Assert.Contains("Saleday", messages[0]);
            Assert.Equal(before, Shape(file));
            Assert.Equal(DBNull.Value, Execute(file, "SELECT Saleday FROM Salestlink"));
        }

        [Fact]
        public void FindsTheAddressOfTheServer()
        {
            window.TxtServerName.Text = "localhost";
            Answer();
            window.BtnFindhost.PerformClick();

            Assert.Empty(messages);
            Assert.True(IPAddress.IsLoopback(IPAddress.Parse(window.TxtServerName.Text)));
        }

        [Fact]
        public void PicksTheAccessFile()
        {
            string file = NewDatabase(TempFile(), false);
            window.TabControl.SelectedTab = window.TabPage1;    // as Load leaves it for an Access database
            window.BtnOpen.Visible = true;                      // (line 0 "0" of DatabaseOption.txt)
            Answer(file);
            window.BtnOpen.PerformClick();

            Assert.Empty(messages);
            Assert.Equal(file, window.TxtAccData.Text);
        }
    }
}
