/*
 * Runs ProjTool's Program, AdeptTimeSheet and Adeptressource calls against the shared local test
 * server and checks the results against the sample data, whose uids Ids holds. Read tests sign in
 * again in their constructor, because a test can leave Program with a wrong password or Windows
 * auth. Change tests also restart the server with its shipped data in Dispose, so one test's
 * check-outs, renames or deletions do not reach the next.
 */
using System;
using System.Linq;
using System.Web.Services.Protocols;
using ProjTool.ProjectWebSvc;
using Xunit;

namespace ProjTool.Tests
{
    /// <summary>The sample data's uids (ProjectServerData.xml).</summary>
    static class Ids
    {
        public static readonly Guid WebsiteRelaunch = new Guid("6f1e2c3a-0001-4000-8000-000000000001");
        public static readonly Guid OfficeMove = new Guid("6f1e2c3a-0001-4000-8000-000000000002");
        public static readonly Guid DataMigration = new Guid("6f1e2c3a-0001-4000-8000-000000000003");
        /// <summary>
        /// These uids are strings because the AdeptTimeSheet and Adeptressource calls take string
        /// uids.
        /// </summary>
        public const string Anna = "6f1e2c3a-2001-4000-8000-000000000001", Bo = "6f1e2c3a-2001-4000-8000-000000000002", Carl = "6f1e2c3a-2001-4000-8000-000000000003";
        public const string Design = "6f1e2c3a-1001-4000-8000-000000000002", Build = "6f1e2c3a-1001-4000-8000-000000000003", Test = "6f1e2c3a-1001-4000-8000-000000000004";
        public static readonly Guid TemplateField = new Guid("6f1e2c3a-3001-4000-8000-000000000001");
        public static readonly Guid TemplateTable = new Guid("6f1e2c3a-4001-4000-8000-000000000001");

        /// <summary>
        /// Names are sorted, so comparisons do not depend on the order in which the server returns
        /// rows.
        /// </summary>
        public static string[] Names(ProjectDataSet ds) { return ds.Project.Rows.Cast<ProjectDataSet.ProjectRow>().Select(p => p.PROJ_NAME).OrderBy(n => n).ToArray(); }
    }

    /// <summary>ProjTool's reading jobs against the running stand-in; they change nothing.</summary>
    [Collection("Program")]
    public class ServerReadTests
    {
        readonly ServerFixture server;
        /// <summary>
        /// SignIn restores forms login with the right password, undoing what an earlier test such
        /// as the login test changed.
        /// </summary>
        public ServerReadTests(ServerFixture server) { this.server = server; server.SignIn(); }

        [Fact]
        public void Login_RightPasswordWorks_WrongPasswordFailsAndReadsAreDenied_WindowsIsAccepted()
        {
            Program.Password = "wrong";
            Program.ClearImpersonation();
            // A failed login returns false and sets loginStatus to 1. Reads made afterwards fail
            // with a SOAP fault.
            Assert.False(Program.P12Login());
            Assert.Equal(1, Program.loginStatus);
            var denied = Assert.Throws<SoapException>(() => project.AdeptReadProjectsList(""));
            Assert.EndsWith("Error 20010: GeneralSecurityAccessDenied", Program.CatchSoapException(denied));
            Program.Password = "secret";
            // Signing in again with the right password sets loginStatus back to 0, and all three
            // sample projects become readable.
            Assert.True(Program.P12Login());
            Assert.Equal(0, Program.loginStatus);
            Assert.Equal(3, project.AdeptReadProjectsList("").Project.Rows.Count);
            // Windows auth is left on here. The next test's constructor switches it off through
            // SignIn.
            Program.IsWindowsAuth = true;
            Assert.True(Program.P12Login());
        }

        [Fact]
        public void AdeptReadProjectsList_AllOrByName()
        {
            Assert.Equal(new[] { "Data Migration", "Office Move", "Website Relaunch" }, Ids.Names(project.AdeptReadProjectsList("")));
            // Passing a name narrows the list to that project. Its row also carries the
            // checked-out-by name.
            var office = project.AdeptReadProjectsList("Office Move");
            Assert.Single(office.Project.Rows);
            Assert.Equal(Ids.OfficeMove, office.Project[0].PROJ_UID);
            Assert.Equal("Bo Lund", office.Project[0].PROJ_CHECKOUTBY_NAME);
        }

        [Fact]
        public void ApprovedPWAData_FindsTheApprovedLineWithItsActuals_NotASubmittedOne()
        {
            var found = AdeptTimeSheet.ApprovedPWAData(Ids.Bo, Ids.WebsiteRelaunch.ToString(), Ids.Design, new DateTime(2026, 10, 19), new DateTime(2026, 11, 20));
            // The result is a collection of line arrays. Single().Single() asserts exactly one
            // group holding exactly one line.
            var line = found.Single().Single();
            Assert.Equal(40 * 60000m, line.TS_LINE_ACT_SUM_VALUE);
            Assert.Equal(5, line.GetActualsRows().Length);
            // For the Test task in this range the result is expected to be empty, because only
            // approved lines are returned.
            Assert.Empty(AdeptTimeSheet.ApprovedPWAData(Ids.Bo, Ids.WebsiteRelaunch.ToString(), Ids.Test, new DateTime(2026, 11, 2), new DateTime(2026, 12, 3)));
            // a read that fails is told in a message, not passed off as no data
            int told = 0;
            // The timer closes every open form and counts it. Its ticks still fire while a modal
            // message box runs its own message loop, so the read below cannot hang on the box.
            var closer = new System.Windows.Forms.Timer { Interval = 100 };
            closer.Tick += (s, e) => { foreach (var f in System.Windows.Forms.Application.OpenForms.Cast<System.Windows.Forms.Form>().ToList()) { told++; f.Close(); } };
            closer.Start();
            Assert.Empty(AdeptTimeSheet.ApprovedPWAData("no resource", Ids.WebsiteRelaunch.ToString(), Ids.Design, new DateTime(2026, 10, 19), new DateTime(2026, 11, 20)));
            closer.Dispose();
            // Exactly one message was shown for the failing read, and the read still returned an
            // empty result.
            Assert.Equal(1, told);
        }

        [Fact]
        public void ReadReviewedTimeSheet_HoursFound_None_AndAnotherProjectsTask()
        {
            // Seeding -1 shows that each call overwrites hours.
            decimal hours = -1;
            Assert.True(AdeptTimeSheet.ReadReviewedTimeSheet(Ids.Carl, Ids.WebsiteRelaunch.ToString(), Ids.Build, new DateTime(2026, 10, 26), new DateTime(2026, 11, 27), ref hours));
            Assert.Equal(32m, hours);
            Assert.True(AdeptTimeSheet.ReadReviewedTimeSheet(Ids.Bo, Ids.WebsiteRelaunch.ToString(), Ids.Test, new DateTime(2026, 11, 2), new DateTime(2026, 12, 3), ref hours));
            Assert.Equal(4m, hours);
            Assert.False(AdeptTimeSheet.ReadReviewedTimeSheet(Ids.Anna, Ids.WebsiteRelaunch.ToString(), Ids.Test, new DateTime(2026, 11, 2), new DateTime(2026, 12, 3), ref hours));
            // When no reviewed hours are found, the call returns false and resets hours to 0.
            Assert.Equal(0m, hours);
            // The Design task belongs to Website Relaunch, so asking for it under Office Move
            // gives false.
            Assert.False(AdeptTimeSheet.ReadReviewedTimeSheet(Ids.Bo, Ids.OfficeMove.ToString(), Ids.Design, new DateTime(2026, 10, 19), new DateTime(2026, 11, 20), ref hours));
        }

        [Fact]
        public void LoadProjectResources_GivesTheProjectsTeam()
        {
            var team = Adeptressource.LoadProjectResources(Ids.WebsiteRelaunch.ToString());
            Assert.Equal(new[] { "Anna Berg", "Bo Lund", "Carl Moe" }, team.Rows.Cast<ProjectTeamDataSet.ProjectTeamRow>().Select(r => r.RES_NAME).OrderBy(n => n).ToArray());
            // A project with no team gives an empty table, not null.
            Assert.Empty(Adeptressource.LoadProjectResources(Ids.DataMigration.ToString()));
        }
    }

    /// <summary>ProjTool's changing jobs; the server starts afresh after each.</summary>
    [Collection("Program")]
    public class ServerChangeTests : IDisposable
    {
        readonly ServerFixture server;
        public ServerChangeTests(ServerFixture server) { this.server = server; server.SignIn(); }
        /// <summary>
        /// Fresh kills the server and restarts it with a new copy of the shipped data, after which
        /// it signs in again.
        /// </summary>
        public void Dispose() { server.Fresh(); }

        /// <summary>
        /// After check-in the checked-out-by field is DBNull, which ToString turns into an empty
        /// string. That is what the test compares against.
        /// </summary>
        static string CheckedOutBy(Guid uid) { return project.AdeptReadProjectsList("").Project.Rows.Cast<ProjectDataSet.ProjectRow>().Single(p => p.PROJ_UID == uid)["PROJ_CHECKOUTBY_NAME"].ToString(); }

        [Fact]
        public void CheckOutRecordsWho_CheckInClears_SomeoneElsesIsAFault()
        {
            project.CheckOutProject(Ids.WebsiteRelaunch, Guid.NewGuid(), "Checked out by:anna");
            Assert.Equal("Anna Berg", CheckedOutBy(Ids.WebsiteRelaunch));
            // Forced check-in clears the checked-out-by field.
            Program.projectSvc.QueueCheckInProject(Guid.NewGuid(), Ids.WebsiteRelaunch, true, Guid.Empty, "");
            Assert.Equal("", CheckedOutBy(Ids.WebsiteRelaunch));

            // Checking out a project held by another user faults. The message names the project
            // and its holder, and the holder stays unchanged.
            var fault = Assert.Throws<SoapException>(() => project.CheckOutProject(Ids.OfficeMove, Guid.NewGuid(), "Checked out by:anna"));
            Assert.Equal("Office Move is checked out by Bo Lund\r\nError 10101: CICOCheckedOutToOtherUser", Program.CatchSoapException(fault));
            Assert.Equal("Bo Lund", CheckedOutBy(Ids.OfficeMove));
        }

        [Fact]
        public void Rename_ThenDeleteWithoutAndWithDraft()
        {
            Program.projectSvc.QueueRenameProject(Guid.NewGuid(), Ids.DataMigration, "Data Migration 2");
            var renamed = project.AdeptReadProjectsList("Data Migration 2").Project;
            Assert.Single(renamed.Rows);
            Assert.Equal(Ids.DataMigration, renamed[0].PROJ_UID);
            // The name filter matches whole names, so the old name no longer finds the renamed
            // project.
            Assert.Empty(project.AdeptReadProjectsList("Data Migration").Project.Rows);

            Program.DeleteProjects(new[] { Ids.DataMigration }, false);
            // Deleting with false leaves the project listed. Only the call with true removes it.
            Assert.Single(project.AdeptReadProjectsList("Data Migration 2").Project.Rows);
            Program.DeleteProjects(new[] { Ids.DataMigration }, true);
            Assert.Equal(new[] { "Office Move", "Website Relaunch" }, Ids.Names(project.AdeptReadProjectsList("")));
        }

        [Fact]
        public void Publish_CheckedInProjectPublishes_OneHeldByAnotherFaults()
        {
            Assert.True(Program.Publish(new[] { Ids.WebsiteRelaunch, Ids.DataMigration }, true));
            // A project checked out by another user makes Publish throw rather than return false.
            Assert.Throws<SoapException>(() => Program.Publish(new[] { Ids.OfficeMove }, false));
        }

        [Fact]
        public void WorkspaceFromTemplate_CreatedThenDeleted()
        {
            string site = "";
            // getTemplateInfo reports through its return value and the ref string. Office Move
            // gives false with "notyet", and Data Migration gives true with "Agile".
            Assert.False(project.getTemplateInfo(Ids.OfficeMove, "Office Move", Ids.TemplateField, Ids.TemplateTable, ref site));
            Assert.Equal("notyet", site);
            Assert.True(project.getTemplateInfo(Ids.DataMigration, "Data Migration", Ids.TemplateField, Ids.TemplateTable, ref site));
            Assert.Equal("Agile", site);

            string url = project.ChangeWorkSpaceTemplateWithMessaging(Ids.DataMigration, "Data Migration", Ids.TemplateField, Ids.TemplateTable, true);
            // The workspace URL is the server's /sites/ path followed by the project name with its
            // space removed.
            Assert.Equal("http://localhost:" + server.Port + "/sites/DataMigration", url);
            var wss = Program.WorkSpace.ReadWssData(Ids.DataMigration).ProjWssInfo;
            Assert.Single(wss.Rows);
            Assert.Equal(url, wss[0].PROJECT_WORKSPACE_URL);
            // Creating the workspace a second time returns a string starting with ERR instead of
            // throwing.
            Assert.StartsWith("ERR", project.ChangeWorkSpaceTemplateWithMessaging(Ids.DataMigration, "Data Migration", Ids.TemplateField, Ids.TemplateTable, true));

            Program.WorkSpace.DeleteWSSSite(Ids.DataMigration);
            // After DeleteWSSSite, ReadWssData returns no workspace rows for the project.
            Assert.Empty(Program.WorkSpace.ReadWssData(Ids.DataMigration).ProjWssInfo);
        }
    }
}
