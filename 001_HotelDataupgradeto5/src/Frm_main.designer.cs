namespace HotelDataupgradeto5
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Data;
    using System.Data.OleDb;
    using System.Diagnostics;
    using System.Drawing;
    using System.IO;
    using System.Net.NetworkInformation;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    [DesignerGenerated]
    public class Frm_main : Form
    {
        [AccessedThroughProperty("BtnConnect")]
        private System.Windows.Forms.Button _BtnConnect;
        [AccessedThroughProperty("BtnExit")]
        private System.Windows.Forms.Button _BtnExit;
        [AccessedThroughProperty("BtnFindhost")]
        private System.Windows.Forms.Button _BtnFindhost;
        [AccessedThroughProperty("BtnOpen")]
        private System.Windows.Forms.Button _BtnOpen;
        [AccessedThroughProperty("Label1")]
        private System.Windows.Forms.Label _Label1;
        [AccessedThroughProperty("Label2")]
        private System.Windows.Forms.Label _Label2;
        [AccessedThroughProperty("Label3")]
        private System.Windows.Forms.Label _Label3;
        [AccessedThroughProperty("Label4")]
        private System.Windows.Forms.Label _Label4;
        [AccessedThroughProperty("Label5")]
        private System.Windows.Forms.Label _Label5;
        [AccessedThroughProperty("Label6")]
        private System.Windows.Forms.Label _Label6;
        [AccessedThroughProperty("LabelDbtype")]
        private System.Windows.Forms.Label _LabelDbtype;
        [AccessedThroughProperty("LabelStatus")]
        private System.Windows.Forms.Label _LabelStatus;
        [AccessedThroughProperty("OpenFileDialog")]
        private System.Windows.Forms.OpenFileDialog _OpenFileDialog;
        [AccessedThroughProperty("PictureBoxAccess")]
        private System.Windows.Forms.PictureBox _PictureBoxAccess;
        [AccessedThroughProperty("PictureBoxSQL")]
        private System.Windows.Forms.PictureBox _PictureBoxSQL;
        [AccessedThroughProperty("PictureOff")]
        private System.Windows.Forms.PictureBox _PictureOff;
        [AccessedThroughProperty("PictureOn")]
        private System.Windows.Forms.PictureBox _PictureOn;
        [AccessedThroughProperty("TabControl")]
        private System.Windows.Forms.TabControl _TabControl;
        [AccessedThroughProperty("TabPage1")]
        private System.Windows.Forms.TabPage _TabPage1;
        [AccessedThroughProperty("TabPage2")]
        private System.Windows.Forms.TabPage _TabPage2;
        [AccessedThroughProperty("ToolTip")]
        private System.Windows.Forms.ToolTip _ToolTip;
        [AccessedThroughProperty("TxtAccData")]
        private System.Windows.Forms.TextBox _TxtAccData;
        [AccessedThroughProperty("TxtDBName")]
        private System.Windows.Forms.TextBox _TxtDBName;
        [AccessedThroughProperty("TxtPassword")]
        private System.Windows.Forms.TextBox _TxtPassword;
        [AccessedThroughProperty("TxtServerName")]
        private System.Windows.Forms.TextBox _TxtServerName;
        [AccessedThroughProperty("TxtUsername")]
        private System.Windows.Forms.TextBox _TxtUsername;
        private IContainer components;
        private int myDatabasetype;
        public OleDbConnection myConn;
        private string myStrConn;
        private static List<WeakReference> __ENCList = new List<WeakReference>();

        [DebuggerNonUserCode]
        public Frm_main()
        {
            this.Load += new EventHandler(this.Frm_datalogin_Load);
            this.KeyDown += new KeyEventHandler(this.Frm_datalogin_KeyDown);
            this.KeyPress += new KeyPressEventHandler(this.Frm_datalogin_KeyPress);
            List<WeakReference> obj2 = __ENCList;
            lock (obj2)
            {
                obj2.Add(new WeakReference(this));
            }
            this.InitializeComponent();
        }

        private void BtnConnect_Click(object sender, EventArgs e)
        {
            this.TxtServerName.Text.Trim();
            if (Operators.CompareString(this.LabelDbtype.Text, "MS Access", false) == 0)
            {
                this.myDatabasetype = 0;
                if (Operators.CompareString(this.TxtAccData.Text, "", false) == 0)
                {
                    MessageBox.Show("กรุณาเลือกฐานข้อมูลที่ต้องการ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    return;
                }
                this.myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + this.TxtAccData.Text;
            }
            else
            {
                this.myDatabasetype = 1;
                OleDbConnectionStringBuilder builder = new OleDbConnectionStringBuilder();
                builder.Provider = "SQLOLEDB";
                builder.DataSource = this.TxtServerName.Text;
                builder["Initial Catalog"] = this.TxtDBName.Text;
                builder["User ID"] = this.TxtUsername.Text;
                builder["Password"] = this.TxtPassword.Text;
                this.myStrConn = builder.ConnectionString;
            }
            try
            {
                Cursor.Current = Cursors.WaitCursor;
                this.myConn = new OleDbConnection(this.myStrConn);
                if (this.myConn.State == ConnectionState.Open)
                {
                    this.myConn.Close();
                }
                this.myConn.Open();
                this.myConn.Close();
                this.PictureOn.Visible = true;
                this.PictureOff.Visible = false;
                this.LabelStatus.ForeColor = Color.Green;
                this.LabelStatus.Text = "Connect Database OK !'";
                if (this.myDatabasetype == 1)
                {
                    this.UpgradeSQLData();
                }
                else
                {
                    this.UpgradeAccessData();
                }
                Cursor.Current = Cursors.Default;
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                this.LabelStatus.ForeColor = Color.Red;
                this.LabelStatus.Text = "Can not Connect Database !'";
                this.PictureOn.Visible = false;
                this.PictureOff.Visible = true;
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                ProjectData.ClearProjectError();
            }
            Cursor.Current = Cursors.Default;
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void BtnFindhost_Click(object sender, EventArgs e)
        {
            string hostNameOrAddress = this.TxtServerName.Text;
            if (Strings.Trim(hostNameOrAddress).Length > 0)
            {
                this.GetPingMs(ref hostNameOrAddress);
            }
            else
            {
                MessageBox.Show("ไม่พบ IP Address ของ  Server โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }

        private void BtnOpen_Click(object sender, EventArgs e)
        {
            this.OpenFileDialog.Filter = "Access data files (*.mdb)|*.mdb|All files (*.*)|*.*";
            this.OpenFileDialog.FilterIndex = 1;
            this.OpenFileDialog.ShowDialog();
            this.TxtAccData.Text = this.OpenFileDialog.FileName;
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void Frm_datalogin_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                SendKeys.SendWait("{Tab}");
            }
            else if (e.KeyCode == Keys.Down)
            {
                SendKeys.SendWait("{Tab}");
            }
            else if (e.KeyCode == Keys.Up)
            {
                SendKeys.SendWait("+{Tab}");
            }
            else if (e.KeyCode == Keys.F9)
            {
                this.Close();
            }
        }

        private void Frm_datalogin_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
            {
                e.Handled = true;
            }
        }

        private void Frm_datalogin_Load(object sender, EventArgs e)
        {
            this.LabelStatus.Text = "";
            this.ReadDataOption();
            this.ToolTip.SetToolTip(this.BtnConnect, "Upgrade data");
            this.ToolTip.SetToolTip(this.BtnExit, "ออกจากการทำงาน");
            this.ToolTip.SetToolTip(this.BtnOpen, "เลือกแฟ้มข้อมูล");
            this.ToolTip.SetToolTip(this.BtnFindhost, "ค้นหาเลข IP Address");
            if (Operators.CompareString(this.LabelDbtype.Text, "MS Access", false) == 0)
            {
                this.TxtServerName.Visible = false;
                this.TxtDBName.Visible = false;
                this.TxtUsername.Visible = false;
                this.TxtPassword.Visible = false;
                this.BtnFindhost.Visible = false;
                this.PictureBoxSQL.SizeMode = PictureBoxSizeMode.AutoSize;
                this.PictureBoxSQL.Visible = true;
                this.TabPage2.Text = "About program";
                this.TabControl.SelectedTab = this.TabPage1;
            }
            else
            {
                this.LabelDbtype.Text = "MS SQL Server";
                this.TxtAccData.Visible = false;
                this.BtnOpen.Visible = false;
                this.BtnFindhost.Visible = true;
                this.PictureBoxAccess.SizeMode = PictureBoxSizeMode.AutoSize;
                this.PictureBoxAccess.Visible = true;
                this.TabPage1.Text = "About program";
                this.TabControl.SelectedTab = this.TabPage2;
            }
        }

        private void GetPingMs(ref string hostNameOrAddress)
        {
            Cursor.Current = Cursors.WaitCursor;
            Ping ping = new Ping();
            try
            {
                this.TxtServerName.Text = ping.Send(hostNameOrAddress).Address.ToString();
            }
            catch (Exception exception1)
            {
                ProjectData.SetProjectError(exception1);
                MessageBox.Show("ไม่พบ IP Address ของ  Server โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                ProjectData.ClearProjectError();
            }
            finally
            {
                Cursor.Current = Cursors.Default;
            }
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager manager = new ComponentResourceManager(typeof(Frm_main));
            this.Label1 = new Label();
            this.Label2 = new Label();
            this.TxtAccData = new TextBox();
            this.BtnOpen = new Button();
            this.BtnConnect = new Button();
            this.BtnExit = new Button();
            this.PictureOn = new PictureBox();
            this.LabelStatus = new Label();
            this.PictureOff = new PictureBox();
            this.OpenFileDialog = new OpenFileDialog();
            this.TabControl = new TabControl();
            this.TabPage1 = new TabPage();
            this.PictureBoxAccess = new PictureBox();
            this.TabPage2 = new TabPage();
            this.BtnFindhost = new Button();
            this.PictureBoxSQL = new PictureBox();
            this.TxtPassword = new TextBox();
            this.Label6 = new Label();
            this.TxtUsername = new TextBox();
            this.Label5 = new Label();
            this.TxtDBName = new TextBox();
            this.Label4 = new Label();
            this.TxtServerName = new TextBox();
            this.Label3 = new Label();
            this.ToolTip = new ToolTip(this.components);
            this.LabelDbtype = new Label();
            ((ISupportInitialize) this.PictureOn).BeginInit();
            ((ISupportInitialize) this.PictureOff).BeginInit();
            this.TabControl.SuspendLayout();
            this.TabPage1.SuspendLayout();
            ((ISupportInitialize) this.PictureBoxAccess).BeginInit();
            this.TabPage2.SuspendLayout();
            ((ISupportInitialize) this.PictureBoxSQL).BeginInit();
            base.SuspendLayout();
            this.Label1.AutoSize = true;
            this.Label1.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label1.Location = new Point(12, 0x18);
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(0x65, 13);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "Database Type :";
            this.Label2.AutoSize = true;
            this.Label2.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label2.Location = new Point(6, 0x10);
            this.Label2.Name = "Label2";
            this.Label2.Size = new Size(130, 13);
            this.Label2.TabIndex = 4;
            this.Label2.Text = "Access Database File";
            this.TxtAccData.Location = new Point(9, 0x20);
            this.TxtAccData.Name = "TxtAccData";
            this.TxtAccData.Size = new Size(0x25b, 20);
            this.TxtAccData.TabIndex = 5;
            this.BtnOpen.Image = (Image) manager.GetObject("BtnOpen.Image");
            this.BtnOpen.Location = new Point(0x26a, 0x1b);
            this.BtnOpen.Name = "BtnOpen";
            this.BtnOpen.Size = new Size(0x26, 0x1c);
            this.BtnOpen.TabIndex = 6;
            this.BtnOpen.Tag = "";
            this.BtnOpen.UseVisualStyleBackColor = true;
            this.BtnConnect.Image = (Image) manager.GetObject("BtnConnect.Image");
            this.BtnConnect.ImageAlign = ContentAlignment.TopCenter;
            this.BtnConnect.Location = new Point(0xdb, 0x1dc);
            this.BtnConnect.Name = "BtnConnect";
            this.BtnConnect.Size = new Size(0x76, 0x2f);
            this.BtnConnect.TabIndex = 4;
            this.BtnConnect.Text = "Upgrade Data";
            this.BtnConnect.TextAlign = ContentAlignment.BottomCenter;
            this.BtnConnect.UseVisualStyleBackColor = true;
            this.BtnExit.Image = (Image) manager.GetObject("BtnExit.Image");
            this.BtnExit.ImageAlign = ContentAlignment.TopCenter;
            this.BtnExit.Location = new Point(0x17a, 0x1dc);
            this.BtnExit.Name = "BtnExit";
            this.BtnExit.Size = new Size(0x76, 0x2f);
            this.BtnExit.TabIndex = 6;
            this.BtnExit.Text = "Exit";
            this.BtnExit.TextAlign = ContentAlignment.BottomCenter;
            this.BtnExit.UseVisualStyleBackColor = true;
            this.PictureOn.Image = (Image) manager.GetObject("PictureOn.Image");
            this.PictureOn.Location = new Point(0x285, 13);
            this.PictureOn.Name = "PictureOn";
            this.PictureOn.Size = new Size(0x24, 0x22);
            this.PictureOn.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureOn.TabIndex = 13;
            this.PictureOn.TabStop = false;
            this.PictureOn.Visible = false;
            this.LabelStatus.Anchor = ((AnchorStyles.Top | AnchorStyles.Bottom) | AnchorStyles.Left) | AnchorStyles.Right;
            this.LabelStatus.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.LabelStatus.ForeColor = Color.Red;
            this.LabelStatus.Location = new Point(0x17a, 0x11);
            this.LabelStatus.Name = "LabelStatus";
            this.LabelStatus.Size = new Size(0xfd, 0x1a);
            this.LabelStatus.TabIndex = 14;
            this.LabelStatus.Text = "Status";
            this.LabelStatus.TextAlign = ContentAlignment.MiddleRight;
            this.PictureOff.Image = (Image) manager.GetObject("PictureOff.Image");
            this.PictureOff.Location = new Point(0x285, 13);
            this.PictureOff.Name = "PictureOff";
            this.PictureOff.Size = new Size(0x24, 0x24);
            this.PictureOff.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureOff.TabIndex = 15;
            this.PictureOff.TabStop = false;
            this.PictureOff.UseWaitCursor = true;
            this.TabControl.Controls.Add(this.TabPage1);
            this.TabControl.Controls.Add(this.TabPage2);
            this.TabControl.Location = new Point(15, 0x35);
            this.TabControl.Name = "TabControl";
            this.TabControl.SelectedIndex = 0;
            this.TabControl.Size = new Size(670, 0x1a1);
            this.TabControl.TabIndex = 3;
            this.TabPage1.Controls.Add(this.PictureBoxAccess);
            this.TabPage1.Controls.Add(this.TxtAccData);
            this.TabPage1.Controls.Add(this.Label2);
            this.TabPage1.Controls.Add(this.BtnOpen);
            this.TabPage1.Location = new Point(4, 0x16);
            this.TabPage1.Name = "TabPage1";
            this.TabPage1.Padding = new Padding(3);
            this.TabPage1.Size = new Size(0x296, 0x185);
            this.TabPage1.TabIndex = 0;
            this.TabPage1.Text = "Access Database";
            this.TabPage1.UseVisualStyleBackColor = true;
            this.PictureBoxAccess.Image = (Image) manager.GetObject("PictureBoxAccess.Image");
            this.PictureBoxAccess.Location = new Point(4, 6);
            this.PictureBoxAccess.Name = "PictureBoxAccess";
            this.PictureBoxAccess.Size = new Size(0x12, 10);
            this.PictureBoxAccess.TabIndex = 20;
            this.PictureBoxAccess.TabStop = false;
            this.PictureBoxAccess.Visible = false;
            this.TabPage2.Controls.Add(this.BtnFindhost);
            this.TabPage2.Controls.Add(this.PictureBoxSQL);
            this.TabPage2.Controls.Add(this.TxtPassword);
            this.TabPage2.Controls.Add(this.Label6);
            this.TabPage2.Controls.Add(this.TxtUsername);
            this.TabPage2.Controls.Add(this.Label5);
            this.TabPage2.Controls.Add(this.TxtDBName);
            this.TabPage2.Controls.Add(this.Label4);
            this.TabPage2.Controls.Add(this.TxtServerName);
            this.TabPage2.Controls.Add(this.Label3);
            this.TabPage2.Location = new Point(4, 0x16);
            this.TabPage2.Name = "TabPage2";
            this.TabPage2.Padding = new Padding(3);
            this.TabPage2.Size = new Size(0x296, 0x185);
            this.TabPage2.TabIndex = 1;
            this.TabPage2.Text = "SQL Server Database";
            this.TabPage2.UseVisualStyleBackColor = true;
            this.BtnFindhost.Image = (Image) manager.GetObject("BtnFindhost.Image");
            this.BtnFindhost.Location = new Point(0x267, 0x1b);
            this.BtnFindhost.Name = "BtnFindhost";
            this.BtnFindhost.Size = new Size(0x26, 0x1c);
            this.BtnFindhost.TabIndex = 0x15;
            this.BtnFindhost.TabStop = false;
            this.BtnFindhost.Tag = "";
            this.BtnFindhost.UseVisualStyleBackColor = true;
            this.PictureBoxSQL.Image = (Image) manager.GetObject("PictureBoxSQL.Image");
            this.PictureBoxSQL.Location = new Point(4, 6);
            this.PictureBoxSQL.Name = "PictureBoxSQL";
            this.PictureBoxSQL.Size = new Size(0x12, 10);
            this.PictureBoxSQL.TabIndex = 0x13;
            this.PictureBoxSQL.TabStop = false;
            this.PictureBoxSQL.Visible = false;
            this.TxtPassword.Location = new Point(9, 190);
            this.TxtPassword.Name = "TxtPassword";
            this.TxtPassword.Size = new Size(0x284, 20);
            this.TxtPassword.TabIndex = 0x12;
            this.TxtPassword.UseSystemPasswordChar = true;
            this.Label6.AutoSize = true;
            this.Label6.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label6.Location = new Point(6, 0xae);
            this.Label6.Name = "Label6";
            this.Label6.Size = new Size(0x77, 13);
            this.Label6.TabIndex = 0x11;
            this.Label6.Text = "Database Password";
            this.TxtUsername.Location = new Point(9, 0x87);
            this.TxtUsername.Name = "TxtUsername";
            this.TxtUsername.Size = new Size(0x284, 20);
            this.TxtUsername.TabIndex = 0x10;
            this.Label5.AutoSize = true;
            this.Label5.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label5.Location = new Point(6, 0x77);
            this.Label5.Name = "Label5";
            this.Label5.Size = new Size(0x7f, 13);
            this.Label5.TabIndex = 15;
            this.Label5.Text = "Database User Name";
            this.TxtDBName.Location = new Point(9, 80);
            this.TxtDBName.Name = "TxtDBName";
            this.TxtDBName.Size = new Size(0x284, 20);
            this.TxtDBName.TabIndex = 14;
            this.Label4.AutoSize = true;
            this.Label4.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label4.Location = new Point(6, 0x40);
            this.Label4.Name = "Label4";
            this.Label4.Size = new Size(0x61, 13);
            this.Label4.TabIndex = 13;
            this.Label4.Text = "Database Name";
            this.TxtServerName.Location = new Point(9, 0x20);
            this.TxtServerName.Name = "TxtServerName";
            this.TxtServerName.Size = new Size(600, 20);
            this.TxtServerName.TabIndex = 12;
            this.Label3.AutoSize = true;
            this.Label3.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.Label3.Location = new Point(6, 0x10);
            this.Label3.Name = "Label3";
            this.Label3.Size = new Size(80, 13);
            this.Label3.TabIndex = 11;
            this.Label3.Text = "Server Name";
            this.LabelDbtype.AutoSize = true;
            this.LabelDbtype.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, 0xde);
            this.LabelDbtype.ForeColor = Color.Green;
            this.LabelDbtype.Location = new Point(0x7d, 0x18);
            this.LabelDbtype.Name = "LabelDbtype";
            this.LabelDbtype.Size = new Size(0x5d, 13);
            this.LabelDbtype.TabIndex = 20;
            this.LabelDbtype.Text = "Database Type";
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.White;
            base.ClientSize = new Size(0x2bb, 0x216);
            base.Controls.Add(this.LabelDbtype);
            base.Controls.Add(this.PictureOff);
            base.Controls.Add(this.TabControl);
            base.Controls.Add(this.LabelStatus);
            base.Controls.Add(this.BtnExit);
            base.Controls.Add(this.BtnConnect);
            base.Controls.Add(this.Label1);
            base.Controls.Add(this.PictureOn);
            base.Icon = (Icon) manager.GetObject("$this.Icon");
            base.KeyPreview = true;
            base.MaximizeBox = false;
            base.Name = "Frm_main";
            base.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Prisarix Hotel.NET Data Upgrade Version 3 To 5 Build : 17-03-2010";
            ((ISupportInitialize) this.PictureOn).EndInit();
            ((ISupportInitialize) this.PictureOff).EndInit();
            this.TabControl.ResumeLayout(false);
            this.TabPage1.ResumeLayout(false);
            this.TabPage1.PerformLayout();
            ((ISupportInitialize) this.PictureBoxAccess).EndInit();
            this.TabPage2.ResumeLayout(false);
            this.TabPage2.PerformLayout();
            ((ISupportInitialize) this.PictureBoxSQL).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        private void ReadDataOption()
        {
            string path = Application.StartupPath + @"\DatabaseOption.txt";
            this.TxtAccData.Text = "";
            this.TxtServerName.Text = "";
            this.TxtDBName.Text = "";
            this.TxtUsername.Text = "";
            this.TxtPassword.Text = "";
            if (File.Exists(path))
            {
                StreamReader reader = File.OpenText(path);
                try
                {
                    int num = 0;
                    string str = reader.ReadLine();
                    while (str != null)
                    {
                        if (num == 0)
                        {
                            if (Operators.CompareString(str, "0", false) == 0)
                            {
                                this.LabelDbtype.Text = "MS Access";
                                this.TabControl.SelectedTab = this.TabPage1;
                            }
                            else
                            {
                                this.LabelDbtype.Text = "MS SQL Server";
                                this.TabControl.SelectedTab = this.TabPage2;
                            }
                        }
                        if (num == 1)
                        {
                            this.TxtAccData.Text = str;
                        }
                        if (num == 2)
                        {
                            this.TxtServerName.Text = str;
                        }
                        if (num == 3)
                        {
                            this.TxtDBName.Text = str;
                        }
                        if (num == 4)
                        {
                            this.TxtUsername.Text = str;
                        }
                        if (num == 5)
                        {
                            this.TxtPassword.Text = str;
                        }
                        str = reader.ReadLine();
                        num++;
                    }
                    reader.Close();
                }
                finally
                {
                    if (reader != null)
                    {
                        ((IDisposable) reader).Dispose();
                    }
                }
            }
        }

        private void RadioButton1_Click(object sender, EventArgs e)
        {
            this.TabControl.SelectedTab = this.TabPage1;
        }

        private void RadioButton2_Click(object sender, EventArgs e)
        {
            this.TabControl.SelectedTab = this.TabPage2;
        }

        private void UpgradeAccessData()
        {
            OleDbCommand command = new OleDbCommand();
            string str = "";
            OleDbTransaction transaction = null;
            try
            {
                try
                {
                    if (this.myConn.State == ConnectionState.Open)
                    {
                        this.myConn.Close();
                    }
                    this.myConn.ConnectionString = this.myStrConn;
                    this.myConn.Open();
                    transaction = this.myConn.BeginTransaction(IsolationLevel.ReadCommitted);
                    str = " ALTER TABLE Salestlink  ADD COLUMN Saleday DateTime  NULL";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = "Update Salestlink Set Saleday= #01/01/2010#";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Drop View  View_salest";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " CREATE VIEW View_salest As ";
                    str = str + "SELECT Salehead.*, Saledetail.Roomcode, Saledetail.Roomtypecode, Saledetail.Roomtypedes, Saledetail.Roompricetype, Saledetail.";
                    str = str + "ABF, Saledetail.Roomprice, Saledetail.Roombfprice, Saledetail.Price, Saledetail.Night, Saledetail.Roomamount, Saledetail.Stamount, ";
                    str = str + "Saledetail.Stcostamount, Saledetail.Saleamount, Saledetail.Roomcost, Saledetail.Bfcost, Saledetail.Totalpax, Salestlink.Item, ";
                    str = str + "Salestlink.Stcode, Salestlink.Stdes, Salestlink.Stitem, Salestlink.Stcount, Salestlink.Cutlocation, Salestlink.Stcut, Salestlink.Cuttype, ";
                    str = str + "Salestlink.Costtype, Salestlink.Stquan, Salestlink.Cutquan, Salestlink.Stcost, Salestlink.Stpricetype, Salestlink.Stprice, ";
                    str = str + "Salestlink.Sumstcost, Salestlink.Sumstprice, Salestlink.Incomecode, Salestlink.Stusercode, Salestlink.Saleday ";
                    str = str + "FROM (Salehead INNER JOIN Saledetail ON Salehead.Docno = Saledetail.Docno) INNER JOIN Salestlink ";
                    str = str + "ON (Saledetail.Roomcode = Salestlink.Roomcode) AND (Saledetail.Docno = Salestlink.Docno)";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Drop View  View_recvst";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " CREATE VIEW View_recvst As ";
                    str = str + "SELECT Recvsthead.*, Recvstdetail.Stcode, Recvstdetail.Stdes, Recvstdetail.Stitem, Recvstdetail.Stcount, Recvstdetail.Stcut, ";
                    str = str + "Recvstdetail.Cuttype, Recvstdetail.Quan, Recvstdetail.Addquan, Recvstdetail.Cost, Recvstdetail.Sumcost, ";
                    str = str + "Recvstdetail.Reduceitempercent, Recvstdetail.Reduceitem, Recvstdetail.Amount ";
                    str = str + "FROM Recvsthead INNER JOIN Recvstdetail ON Recvsthead.Docno = Recvstdetail.Docno";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = "ALTER TABLE Permission  ADD COLUMN Candesign YesNo  NULL";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = "Update Permission Set Candesign=Yes ";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    transaction.Commit();
                    this.myConn.Close();
                    MessageBox.Show("Upgrade Database OK ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
                catch (Exception exception1)
                {
                    ProjectData.SetProjectError(exception1);
                    Exception exception = exception1;
                    MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + exception.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    try
                    {
                        transaction.Rollback();
                    }
                    catch (Exception exception2)
                    {
                        ProjectData.SetProjectError(exception2);
                        ProjectData.ClearProjectError();
                    }
                    ProjectData.ClearProjectError();
                }
            }
            finally
            {
                Cursor.Current = Cursors.Default;
                this.myConn.Close();
            }
        }

        private void UpgradeSQLData()
        {
            OleDbCommand command = new OleDbCommand();
            string str = "";
            OleDbTransaction transaction = null;
            try
            {
                try
                {
                    if (this.myConn.State == ConnectionState.Open)
                    {
                        this.myConn.Close();
                    }
                    this.myConn.ConnectionString = this.myStrConn;
                    this.myConn.Open();
                    transaction = this.myConn.BeginTransaction(IsolationLevel.ReadCommitted);
                    str = " ALTER TABLE Salestlink ";
                    str = str + " ADD Saleday datetime NULL  ";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Update Salestlink ";
                    str = str + " Set Saleday= '01/01/2010' ";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Drop View  View_salest";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " CREATE VIEW dbo.View_salest";
                    str = str + " AS";
                    str = str + " SELECT     dbo.Salehead.*, dbo.Saledetail.Roomcode, dbo.Saledetail.Roomtypecode, dbo.Saledetail.Roomtypedes, dbo.Saledetail.Roompricetype, ";
                    str = str + " dbo.Saledetail.ABF, dbo.Saledetail.Roomprice, dbo.Saledetail.Roombfprice, dbo.Saledetail.Price, dbo.Saledetail.Night, dbo.Saledetail.Roomamount, ";
                    str = str + " dbo.Saledetail.Stamount, dbo.Saledetail.Stcostamount, dbo.Saledetail.Saleamount, dbo.Saledetail.Roomcost, dbo.Saledetail.Bfcost, ";
                    str = str + " dbo.Saledetail.Totalpax, dbo.Salestlink.Item, dbo.Salestlink.Stcode, dbo.Salestlink.Stdes, dbo.Salestlink.Stitem, dbo.Salestlink.Stcount, ";
                    str = str + " dbo.Salestlink.Cutlocation, dbo.Salestlink.Stcut, dbo.Salestlink.Cuttype, dbo.Salestlink.Costtype, dbo.Salestlink.Stquan, dbo.Salestlink.Cutquan, ";
                    str = str + " dbo.Salestlink.Stcost, dbo.Salestlink.Stpricetype, dbo.Salestlink.Stprice, dbo.Salestlink.Sumstcost, dbo.Salestlink.Sumstprice, ";
                    str = str + " dbo.Salestlink.Incomecode, dbo.Salestlink.Stusercode,  dbo.Salestlink.Saleday";
                    str = str + " FROM         dbo.Salehead INNER JOIN";
                    str = str + " dbo.Saledetail ON dbo.Salehead.Docno = dbo.Saledetail.Docno INNER JOIN";
                    str = str + " dbo.Salestlink ON dbo.Saledetail.Docno = dbo.Salestlink.Docno AND dbo.Saledetail.Roomcode = dbo.Salestlink.Roomcode";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Drop View  View_recvst";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " CREATE VIEW dbo.View_recvst";
                    str = str + " AS";
                    str = str + " SELECT     dbo.Recvsthead.*, dbo.Recvstdetail.Stcode, dbo.Recvstdetail.Stdes, dbo.Recvstdetail.Stitem, dbo.Recvstdetail.Stcount, dbo.Recvstdetail.Stcut, ";
                    str = str + " dbo.Recvstdetail.Cuttype, dbo.Recvstdetail.Quan, dbo.Recvstdetail.Addquan, dbo.Recvstdetail.Cost, dbo.Recvstdetail.Sumcost, ";
                    str = str + " dbo.Recvstdetail.Reduceitempercent, dbo.Recvstdetail.Reduceitem, dbo.Recvstdetail.Amount";
                    str = str + " FROM         dbo.Recvsthead INNER JOIN";
                    str = str + " dbo.Recvstdetail ON dbo.Recvsthead.Docno = dbo.Recvstdetail.Docno";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " ALTER TABLE Permission ";
                    str = str + " ADD Candesign bit NULL  ";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    str = " Update Permission ";
                    str = str + " Set Candesign= 1";
                    command.CommandType = CommandType.Text;
                    command.CommandText = str;
                    command.Connection = this.myConn;
                    command.Transaction = transaction;
                    command.ExecuteNonQuery();
                    transaction.Commit();
                    this.myConn.Close();
                    MessageBox.Show("Upgrade Database OK ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                }
                catch (Exception exception1)
                {
                    ProjectData.SetProjectError(exception1);
                    Exception exception = exception1;
                    MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + exception.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    try
                    {
                        transaction.Rollback();
                    }
                    catch (Exception exception2)
                    {
                        ProjectData.SetProjectError(exception2);
                        ProjectData.ClearProjectError();
                    }
                    ProjectData.ClearProjectError();
                }
            }
            finally
            {
                Cursor.Current = Cursors.Default;
                this.myConn.Close();
            }
        }

        internal virtual Button BtnConnect
        {
            [DebuggerNonUserCode]
            get
            {
                return this._BtnConnect;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.BtnConnect_Click);
                if (this._BtnConnect != null)
                {
                    this._BtnConnect.Click -= handler;
                }
                this._BtnConnect = value;
                if (this._BtnConnect != null)
                {
                    this._BtnConnect.Click += handler;
                }
            }
        }

        internal virtual Button BtnExit
        {
            [DebuggerNonUserCode]
            get
            {
                return this._BtnExit;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.BtnExit_Click);
                if (this._BtnExit != null)
                {
                    this._BtnExit.Click -= handler;
                }
                this._BtnExit = value;
                if (this._BtnExit != null)
                {
                    this._BtnExit.Click += handler;
                }
            }
        }

        internal virtual Button BtnFindhost
        {
            [DebuggerNonUserCode]
            get
            {
                return this._BtnFindhost;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.BtnFindhost_Click);
                if (this._BtnFindhost != null)
                {
                    this._BtnFindhost.Click -= handler;
                }
                this._BtnFindhost = value;
                if (this._BtnFindhost != null)
                {
                    this._BtnFindhost.Click += handler;
                }
            }
        }

        internal virtual Button BtnOpen
        {
            [DebuggerNonUserCode]
            get
            {
                return this._BtnOpen;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                EventHandler handler = new EventHandler(this.BtnOpen_Click);
                if (this._BtnOpen != null)
                {
                    this._BtnOpen.Click -= handler;
                }
                this._BtnOpen = value;
                if (this._BtnOpen != null)
                {
                    this._BtnOpen.Click += handler;
                }
            }
        }

        internal virtual Label Label1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label1 = value;
            }
        }

        internal virtual Label Label2
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label2;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label2 = value;
            }
        }

        internal virtual Label Label3
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label3;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label3 = value;
            }
        }

        internal virtual Label Label4
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label4;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label4 = value;
            }
        }

        internal virtual Label Label5
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label5;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label5 = value;
            }
        }

        internal virtual Label Label6
        {
            [DebuggerNonUserCode]
            get
            {
                return this._Label6;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._Label6 = value;
            }
        }

        internal virtual Label LabelDbtype
        {
            [DebuggerNonUserCode]
            get
            {
                return this._LabelDbtype;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._LabelDbtype = value;
            }
        }

        internal virtual Label LabelStatus
        {
            [DebuggerNonUserCode]
            get
            {
                return this._LabelStatus;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._LabelStatus = value;
            }
        }

        internal virtual OpenFileDialog OpenFileDialog
        {
            [DebuggerNonUserCode]
            get
            {
                return this._OpenFileDialog;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._OpenFileDialog = value;
            }
        }

        internal virtual PictureBox PictureBoxAccess
        {
            [DebuggerNonUserCode]
            get
            {
                return this._PictureBoxAccess;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._PictureBoxAccess = value;
            }
        }

        internal virtual PictureBox PictureBoxSQL
        {
            [DebuggerNonUserCode]
            get
            {
                return this._PictureBoxSQL;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._PictureBoxSQL = value;
            }
        }

        internal virtual PictureBox PictureOff
        {
            [DebuggerNonUserCode]
            get
            {
                return this._PictureOff;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._PictureOff = value;
            }
        }

        internal virtual PictureBox PictureOn
        {
            [DebuggerNonUserCode]
            get
            {
                return this._PictureOn;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._PictureOn = value;
            }
        }

        internal virtual TabControl TabControl
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TabControl;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabControl = value;
            }
        }

        internal virtual TabPage TabPage1
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TabPage1;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage1 = value;
            }
        }

        internal virtual TabPage TabPage2
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TabPage2;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TabPage2 = value;
            }
        }

        internal virtual ToolTip ToolTip
        {
            [DebuggerNonUserCode]
            get
            {
                return this._ToolTip;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._ToolTip = value;
            }
        }

        internal virtual TextBox TxtAccData
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TxtAccData;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._TxtAccData = value;
            }
        }

        internal virtual TextBox TxtDBName
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TxtDBName;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TxtDBName = value;
            }
        }

        internal virtual TextBox TxtPassword
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TxtPassword;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TxtPassword = value;
            }
        }

        internal virtual TextBox TxtServerName
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TxtServerName;
            }
            [DebuggerNonUserCode, MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._TxtServerName = value;
            }
        }

        internal virtual TextBox TxtUsername
        {
            [DebuggerNonUserCode]
            get
            {
                return this._TxtUsername;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode]
            set
            {
                this._TxtUsername = value;
            }
        }
    }
}
