using Xunit;

namespace MySetup.Tests
{
    [Collection("MySetup")]
    public class CNetUserTests
    {
        [Fact]
        public void AccountLifecycle()
        {
            string name = TestEnv.NewName();
            Assert.Equal("添加用户帐号成功！", CNetUser.AddUser(name, "secret1"));
            Assert.NotEqual("添加用户帐号成功！", CNetUser.AddUser(name.ToUpper(), "secret1"));
            Assert.True(CNetUser.AddUserToGroup(null, "Users", name));
            Assert.Equal(1, TestEnv.ClosingMsgBoxes(() => Assert.False(CNetUser.AddUserToGroup(null, "Users", name))));
            Assert.Equal(86, CNetUser.NetUserChangePassword(null, name, "wrong1", "secret2"));
            Assert.Equal(0, CNetUser.NetUserChangePassword(null, name, "secret1", "secret2"));
            Assert.Equal(0, CNetUser.NetUserDel(null, name));
            Assert.Equal(2221, CNetUser.NetUserDel(null, name));
        }
    }
}
