using Xunit;

namespace MySetup.Tests
{
    [Collection("MySetup")]
    public class FrmMTests
    {
        /// <summary>Fills FrmM and clicks 确定; returns how many MsgBoxes it showed.</summary>
        private static int ClickOk(string ip, string account, string password)
        {
            using (var frm = new FrmM())
            {
                frm.Show();
                frm.TxtIP.Text = ip;
                frm.TxtAcc.Text = account;
                frm.TxtPwd.Text = password;
                return TestEnv.ClosingMsgBoxes(() => frm.ButOK.PerformClick());
            }
        }

        [Fact]
        public void OkSavesServerIpAndCreatesAccountInUsers()
        {
            string name = TestEnv.NewName();
            Assert.Equal(1, ClickOk("127.0.0.1", name, "secret1"));
            Assert.Equal("127.0.0.1", CPwd.GetSet(0));
            Assert.NotEqual("添加用户帐号成功！", CNetUser.AddUser(name, "secret1"));
            Assert.Equal(0, CNetUser.NetUserChangePassword(null, name, "secret1", "secret2"));
            // Already in Users: a second AddUserToGroup is refused with a message.
            Assert.Equal(1, TestEnv.ClosingMsgBoxes(() => Assert.False(CNetUser.AddUserToGroup(null, "Users", name))));
            using (var frm = new FrmM())
            {
                frm.Show();
                Assert.Equal("127.0.0.1", frm.TxtIP.Text);
            }
        }

        [Fact]
        public void OkRefusesBadServerIp()
        {
            string name = TestEnv.NewName();
            string before = CPwd.GetSet(0);
            Assert.Equal(1, ClickOk("not-an-ip", name, "secret1"));
            Assert.Equal(before, CPwd.GetSet(0));
            Assert.Equal(2221, CNetUser.NetUserDel(null, name));
        }
    }
}
