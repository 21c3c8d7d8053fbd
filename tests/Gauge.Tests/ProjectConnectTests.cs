/*
 * Checks the gauge's ProjectConnect against the shared local Project Server test server from the
 * Program collection. Each test's constructor writes the server URL, user name and password into
 * the gauge's Settings.Default. Each test then calls Login before any project read.
 */
using MsProjectHealth;
using MsProjectHealth.Properties;
using ProjTool.ProjectWebSvc;
using ProjTool.Tests;
using Xunit;

namespace Gauge.Tests
{
    /// <summary>The gauge's ProjectConnect (its own settings) against the Project Server stand-in.</summary>
    [Collection("Program")]
    public class ProjectConnectTests
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so this constructor restores the right
        /// password after WrongPasswordFailsLogin overwrites it in the shared Settings.Default.
        /// </summary>
        public ProjectConnectTests(ServerFixture server)
        {
            Settings.Default.ProjectURL = "http://localhost:" + server.Port + "/pwa/";
            Settings.Default.ProjectUserName = "anna";
            Settings.Default.ProjectPassword = "secret";
        }

        [Fact]
        public void LoginThenSelectedProjectWithItsTasks()
        {
            Assert.True(ProjectConnect.Login());
            ProjectDataSet prj = ProjectConnect.GetSelectedProject("6f1e2c3a-0001-4000-8000-000000000001");
            Assert.Equal("Website Relaunch", prj.Project[0].PROJ_NAME);
            // Window1 reads the tasks through this cast.
            Assert.Equal(5, (prj.Task.Select() as ProjectDataSet.TaskRow[]).Length);
        }

        [Fact]
        public void WrongPasswordFailsLogin()
        {
            Settings.Default.ProjectPassword = "wrong";
            Assert.False(ProjectConnect.Login());
        }

        [Fact]
        public void UnknownProjectIsNull()
        {
            Assert.True(ProjectConnect.Login());
            // This uid ends in 9, which matches no sample project, so the lookup is expected to
            // return null rather than throw.
            Assert.Null(ProjectConnect.GetSelectedProject("6f1e2c3a-0001-4000-8000-000000000009"));
        }
    }
}
