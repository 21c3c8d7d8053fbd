using System;
using ProjTool;
using ProjTool.ProjectWebSvc;

namespace MsProjectHealth
{
    /// <summary>
    /// The gauge's link to Project Server through ProjTool, with the gauge's own login settings.
    /// </summary>
    public static class ProjectConnect
    {
        public static bool Login()
        {
            try
            {
                Program.ProjectServerUrl = Properties.Settings.Default.ProjectURL;
                Program.UserName = Properties.Settings.Default.ProjectUserName;
                Program.Password = Properties.Settings.Default.ProjectPassword;
                Program.IsWindowsAuth = Properties.Settings.Default.ProjectTrusted;
                Program.ClearImpersonation();
                return Program.P12Login();
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// The project with the given uid and its tasks, or null when the server has no such project.
        /// </summary>
        public static ProjectDataSet GetSelectedProject(string uid)
        {
            try
            {
                return Program.projectSvc.ReadProject(new Guid(uid), DataStoreEnum.WorkingStore);
            }
            catch (Exception)
            {
                return null;
            }
        }
    }
}
