using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;

namespace MySetup
{
    public partial class FrmM : Form
    {
        public FrmM()
        {
            InitializeComponent();
        }

        private void FrmM_Load(object sender, EventArgs e)
        {
            string sIP = CPwd.GetSet(0);
            if (sIP != null)
            {
                TxtIP.Text = sIP;
            }
        }

        /// <summary>
        /// 保存服务器IP到Server.dat，创建帐号并加入Users组
        /// </summary>
        private void ButOK_Click(object sender, EventArgs e)
        {
            string sIP = TxtIP.Text.Trim();
            if (!CPwd.IsIP(sIP))
            {
                Interaction.MsgBox("服务器IP地址不正确！", MsgBoxStyle.Information, Text);
                return;
            }
            CPwd.SaveSet(sIP, 0);
            string sResult = CNetUser.AddUser(TxtAcc.Text, TxtPwd.Text);
            if (sResult == "添加用户帐号成功！")
            {
                CNetUser.AddUserToGroup(null, "Users", TxtAcc.Text.Trim());
            }
            Interaction.MsgBox(sResult, MsgBoxStyle.Information, Text);
        }

        private void ButCancel_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
