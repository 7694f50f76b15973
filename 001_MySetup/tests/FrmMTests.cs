using Xunit;

namespace MySetup.Tests
{
    [Collection("MySetup")]
    public class FrmMTests
    {
        [Fact]
        public void OkSavesServerIpAndCreatesAccountInUsers()
        {
            string name = TestEnv.NewName();
            using (var frm = new FrmM())
            {
                frm.Show();
                frm.TxtIP.Text = "127.0.0.1";
                frm.TxtAcc.Text = name;
                frm.TxtPwd.Text = "secret1";
                Assert.Equal(1, TestEnv.ClosingMsgBoxes(() => frm.ButOK.PerformClick()));
            }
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
            using (var frm = new FrmM())
            {
                frm.Show();
                frm.TxtIP.Text = "not-an-ip";
                frm.TxtAcc.Text = name;
                frm.TxtPwd.Text = "secret1";
                Assert.Equal(1, TestEnv.ClosingMsgBoxes(() => frm.ButOK.PerformClick()));
            }
            Assert.Equal(before, CPwd.GetSet(0));
            Assert.Equal(2221, CNetUser.NetUserDel(null, name));
        }
    }
}
