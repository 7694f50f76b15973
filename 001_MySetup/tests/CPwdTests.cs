using System.IO;
using Xunit;

namespace MySetup.Tests
{
    [Collection("MySetup")]
    public class CPwdTests
    {
        [Fact]
        public void ServerDatKeepsEachSetting()
        {
            string[] all = { "server-a1", "", "server-c3", "server-d4", "server-e5", "server-f6" };
            Assert.True(CPwd.SaveSet((string[])all.Clone()));
            Assert.Equal(all, CPwd.GetSet());
            Assert.True(CPwd.SaveSet("server-b2", 1));
            Assert.Equal("server-b2", CPwd.GetSet(1));
            Assert.Equal("server-c3", CPwd.GetSet(2));
            Assert.False(CPwd.SaveSet("server-x", 6));
            Assert.False(CPwd.SaveSet("server-x", -1));
            Assert.Null(CPwd.GetSet(6));
        }

        [Fact]
        public void EnCodeBRoundTripsLongerThanSix()
        {
            string coded = CPwd.EnCodeB("机房服务器-01");
            Assert.NotEqual("机房服务器-01", coded);
            Assert.Equal("机房服务器-01", CPwd.DEnCodeB(coded));
            Assert.Equal("", CPwd.EnCodeB("123456"));
            Assert.Equal("", CPwd.DEnCodeB("123456"));
        }

        [Fact]
        public void IsIPAndStringSHA1()
        {
            Assert.True(CPwd.IsIP("127.0.0.1"));
            Assert.False(CPwd.IsIP("not-an-ip"));
            Assert.False(CPwd.IsIP(""));
            Assert.Equal("qZk+NkcGgWq6PiVxeFDCbJzQ2J0=", CPwd.StringSHA1("abc"));
        }

        [Fact]
        public void TempAndWindowsFoldersFromTheSystem()
        {
            string file = CPwd.GetTmpPath() + "setup.txt";
            Assert.StartsWith(TestEnv.Dir, file);
            Assert.True(CPwd.WriteFile(file, "服务器"));
            Assert.Equal(new[] { "服务器" }, File.ReadAllLines(file));
            Assert.StartsWith(Path.Combine(TestEnv.Dir, "windows"), CPwd.GetWinpath());
        }
    }
}
