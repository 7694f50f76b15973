namespace MySetup
{
    partial class FrmM
    {
        /// <summary>
        /// 必需的设计器变量。
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// 清理所有正在使用的资源。
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// 设计器支持所需的方法 - 不要使用代码编辑器修改此方法的内容。
        /// </summary>
        private void InitializeComponent()
        {
            this.LbIP = new System.Windows.Forms.Label();
            this.LbAcc = new System.Windows.Forms.Label();
            this.LbPwd = new System.Windows.Forms.Label();
            this.TxtIP = new System.Windows.Forms.TextBox();
            this.TxtAcc = new System.Windows.Forms.TextBox();
            this.TxtPwd = new System.Windows.Forms.TextBox();
            this.ButOK = new System.Windows.Forms.Button();
            this.ButCancel = new System.Windows.Forms.Button();
            this.SuspendLayout();
            //
            // LbIP
            //
            this.LbIP.AutoSize = true;
            this.LbIP.Location = new System.Drawing.Point(24, 27);
            this.LbIP.Name = "LbIP";
            this.LbIP.Text = "服务器IP:";
            //
            // LbAcc
            //
            this.LbAcc.AutoSize = true;
            this.LbAcc.Location = new System.Drawing.Point(24, 62);
            this.LbAcc.Name = "LbAcc";
            this.LbAcc.Text = "帐号:";
            //
            // LbPwd
            //
            this.LbPwd.AutoSize = true;
            this.LbPwd.Location = new System.Drawing.Point(24, 97);
            this.LbPwd.Name = "LbPwd";
            this.LbPwd.Text = "密码:";
            //
            // TxtIP
            //
            this.TxtIP.Location = new System.Drawing.Point(100, 24);
            this.TxtIP.Name = "TxtIP";
            this.TxtIP.Size = new System.Drawing.Size(170, 21);
            this.TxtIP.TabIndex = 0;
            //
            // TxtAcc
            //
            this.TxtAcc.Location = new System.Drawing.Point(100, 59);
            this.TxtAcc.Name = "TxtAcc";
            this.TxtAcc.Size = new System.Drawing.Size(170, 21);
            this.TxtAcc.TabIndex = 1;
            //
            // TxtPwd
            //
            this.TxtPwd.Location = new System.Drawing.Point(100, 94);
            this.TxtPwd.Name = "TxtPwd";
            this.TxtPwd.PasswordChar = '*';
            this.TxtPwd.Size = new System.Drawing.Size(170, 21);
            this.TxtPwd.TabIndex = 2;
            //
            // ButOK
            //
            this.ButOK.Location = new System.Drawing.Point(100, 132);
            this.ButOK.Name = "ButOK";
            this.ButOK.Size = new System.Drawing.Size(75, 23);
            this.ButOK.TabIndex = 3;
            this.ButOK.Text = "确定";
            this.ButOK.Click += new System.EventHandler(this.ButOK_Click);
            //
            // ButCancel
            //
            this.ButCancel.Location = new System.Drawing.Point(195, 132);
            this.ButCancel.Name = "ButCancel";
            this.ButCancel.Size = new System.Drawing.Size(75, 23);
            this.ButCancel.TabIndex = 4;
            this.ButCancel.Text = "取消";
            this.ButCancel.Click += new System.EventHandler(this.ButCancel_Click);
            //
            // FrmM
            //
            this.AcceptButton = this.ButOK;
            this.CancelButton = this.ButCancel;
            this.ClientSize = new System.Drawing.Size(300, 175);
            this.Controls.Add(this.LbIP);
            this.Controls.Add(this.LbAcc);
            this.Controls.Add(this.LbPwd);
            this.Controls.Add(this.TxtIP);
            this.Controls.Add(this.TxtAcc);
            this.Controls.Add(this.TxtPwd);
            this.Controls.Add(this.ButOK);
            this.Controls.Add(this.ButCancel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "FrmM";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "科普机房管理系统";
            this.Load += new System.EventHandler(this.FrmM_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label LbIP;
        private System.Windows.Forms.Label LbAcc;
        private System.Windows.Forms.Label LbPwd;
        internal System.Windows.Forms.TextBox TxtIP;
        internal System.Windows.Forms.TextBox TxtAcc;
        internal System.Windows.Forms.TextBox TxtPwd;
        internal System.Windows.Forms.Button ButOK;
        private System.Windows.Forms.Button ButCancel;
    }
}
