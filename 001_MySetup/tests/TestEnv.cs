using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace MySetup.Tests
{
    /// <summary>
    /// Points Server.dat (XDG_DATA_HOME), the stand-in's Windows folder (WINDIR) and the temp
    /// folder (TMPDIR) at a new temporary folder for the whole run.
    /// </summary>
    public class TestEnv
    {
        public static readonly string Dir = Path.Combine(Path.GetTempPath(), "mysetup-" + Guid.NewGuid().ToString("N"));

        public TestEnv()
        {
            Directory.CreateDirectory(Dir);
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", Dir);
            Environment.SetEnvironmentVariable("WINDIR", Path.Combine(Dir, "windows"));
            Environment.SetEnvironmentVariable("TMPDIR", Dir + "/");
        }

        public static string NewName() => "u" + Guid.NewGuid().ToString("N").Substring(0, 8);

        /// <summary>Runs act, closing each MsgBox it opens; returns how many it closed.</summary>
        public static int ClosingMsgBoxes(Action act)
        {
            var before = new List<Form>(Application.OpenForms.Cast<Form>());
            int closed = 0;
            using (var timer = new Timer { Interval = 200 })
            {
                timer.Tick += (s, e) =>
                {
                    foreach (Form form in Application.OpenForms.Cast<Form>().ToList())
                    {
                        if (!before.Contains(form))
                        {
                            form.Close();
                            closed++;
                        }
                    }
                };
                timer.Start();
                act();
            }
            return closed;
        }
    }

    [CollectionDefinition("MySetup")]
    public class MySetupCollection : ICollectionFixture<TestEnv>
    {
    }
}
