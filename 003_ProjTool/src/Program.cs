using System;
using System.Data;
using System.Net;
using System.Web.Services.Protocols;
using System.Xml;
using ProjTool.CustomFieldsWebSvc;
using ProjTool.LoginFormsWebSvc;
using ProjTool.LoginWindowsWebSvc;
using ProjTool.LookupTableWebSvc;
using ProjTool.ProjectWebSvc;
using ProjTool.ResourceWebSvc;
using ProjTool.TimeSheetWebSvc;

namespace ProjTool
{
    /// <summary>
    /// The Project Server connection: its URL, the login and the PSI clients every part shares.
    /// </summary>
    public static class Program
    {
        public static string UserName = "";
        public static string Password = "";
        public static bool IsWindowsAuth;
        /// <summary>0 = logged in, 1 = not logged in (login failed or not tried).</summary>
        public static int loginStatus = 1;

        public static TimeSheet timesheet = new TimeSheet();
        public static Resource resource = new Resource();
        public static Utils.WorkSpaceDerived WorkSpace = new Utils.WorkSpaceDerived();
        public static Project projectSvc = new Project();
        internal static CustomFields customFields = new CustomFields();
        internal static LookupTable lookupTable = new LookupTable();
        private static LoginForms loginForms = new LoginForms();
        private static LoginWindows loginWindows = new LoginWindows();

        // The root of the PSI URLs, from the default service URL: http://host:port/pwa/
        private static string projectServerUrl = new Uri(new Uri(projectSvc.Url), "../../").ToString();

        static Program()
        {
            ClearImpersonation();
        }

        public static string ProjectServerUrl
        {
            get { return projectServerUrl; }
            set
            {
                projectServerUrl = value;
                timesheet.Url = ServiceUrl("TimeSheet");
                resource.Url = ServiceUrl("Resource");
                WorkSpace.Url = ServiceUrl("WssInterop");
                projectSvc.Url = ServiceUrl("Project");
                customFields.Url = ServiceUrl("CustomFields");
                lookupTable.Url = ServiceUrl("LookupTable");
                loginForms.Url = ServiceUrl("LoginForms");
                loginWindows.Url = ServiceUrl("LoginWindows");
            }
        }

        private static string ServiceUrl(string name)
        {
            return projectServerUrl.TrimEnd('/') + "/_vti_bin/psi/" + name + ".asmx";
        }

        /// <summary>
        /// Makes url the server URL and returns it as it is to be kept: ending in "/", and for a
        /// Windows login with its port written out (http://srv/pwa gives http://srv:80/pwa/).
        /// </summary>
        public static string SetPortforWindows(string url)
        {
            if (!url.EndsWith("/")) url += "/";
            int hostStart = url.IndexOf("://") + 3;
            int hostEnd = url.IndexOf('/', hostStart);
            if (IsWindowsAuth && url.IndexOf(':', hostStart, hostEnd - hostStart) < 0)
                url = url.Insert(hostEnd, ":" + new Uri(url).Port);
            ProjectServerUrl = url;
            return url;
        }

        /// <summary>
        /// Drops the impersonation context and the cookies of an earlier login.
        /// </summary>
        public static void ClearImpersonation()
        {
            Utils.WorkSpaceDerived.ClearImpersonationContext();
            CookieContainer cookies = new CookieContainer();
            timesheet.CookieContainer = cookies;
            resource.CookieContainer = cookies;
            WorkSpace.CookieContainer = cookies;
            projectSvc.CookieContainer = cookies;
            customFields.CookieContainer = cookies;
            lookupTable.CookieContainer = cookies;
            loginForms.CookieContainer = cookies;
            loginWindows.CookieContainer = cookies;
            loginStatus = 1;
        }

        /// <summary>
        /// Logs in by Windows or by forms; the authentication cookie lands in the container all
        /// clients share.
        /// </summary>
        public static bool P12Login()
        {
#pragma warning disable 618
            ServicePointManager.CertificatePolicy = new MyCertificateValidation();
#pragma warning restore 618
            loginStatus = 1;
            bool loggedIn;
            if (IsWindowsAuth)
            {
                loginWindows.UseDefaultCredentials = true;
                loggedIn = loginWindows.Login();
            }
            else
            {
                loggedIn = loginForms.Login(UserName, Password);
            }
            if (loggedIn) loginStatus = 0;
            return loggedIn;
        }

        public static void DeleteProjects(Guid[] projectUids, bool deleteDraft)
        {
            projectSvc.QueueDeleteProjects(Guid.NewGuid(), false, projectUids, deleteDraft);
        }

        public static bool Publish(Guid[] projectUids, bool fullPublish)
        {
            foreach (Guid projectUid in projectUids)
            {
                projectSvc.QueuePublish(Guid.NewGuid(), projectUid, fullPublish, "");
            }
            return true;
        }

        /// <summary>
        /// The fault's message, then one line per PSI error (id and name) in its detail.
        /// </summary>
        public static string CatchSoapException(SoapException ex)
        {
            string message = ex.Message;
            if (ex.Detail != null)
            {
                foreach (XmlElement error in ex.Detail.SelectNodes(".//*[local-name()='error']"))
                {
                    message += "\r\nError " + error.GetAttribute("id") + ": " + error.GetAttribute("name");
                }
            }
            return message;
        }
    }

    public static class project
    {
        /// <summary>
        /// The projects named projName, or all projects for "".
        /// </summary>
        public static ProjectDataSet AdeptReadProjectsList(string projName)
        {
            return Program.projectSvc.ReadProjectStatus(Guid.Empty, DataStoreEnum.WorkingStore, projName);
        }

        /// <summary>
        /// True with siteName set to the project's workspace template (the lookup value of its
        /// template custom field); False with siteName "notyet" when it has none.
        /// </summary>
        public static bool getTemplateInfo(Guid projUid, string name, Guid customFieldUid, Guid lookupTableUid, ref string siteName)
        {
            siteName = "notyet";
            ProjectDataSet projectData = Program.projectSvc.ReadProject(projUid, DataStoreEnum.WorkingStore);
            foreach (ProjectDataSet.ProjectCustomFieldsRow field in projectData.ProjectCustomFields.Select("MD_PROP_UID='" + customFieldUid + "'"))
            {
                if (field.IsCODE_VALUENull()) continue;
                LookupTableDataSet lookupData = Program.lookupTable.ReadLookupTables("", false, 0);
                foreach (LookupTableDataSet.LookupTableTreesRow value in lookupData.LookupTableTrees.Select("LT_UID='" + lookupTableUid + "' AND LT_STRUCT_UID='" + field.CODE_VALUE + "'"))
                {
                    siteName = value.LT_VALUE_TEXT;
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Creates the project's workspace, named siteName, from its template and returns the
        /// workspace URL. With messaging a server fault or a missing template comes back as text
        /// starting "ERR"; without it a fault is thrown and a missing template gives "".
        /// </summary>
        public static string ChangeWorkSpaceTemplateWithMessaging(Guid projUid, string siteName, Guid customFieldUid, Guid lookupTableUid, bool messaging)
        {
            try
            {
                string template = "";
                if (!getTemplateInfo(projUid, siteName, customFieldUid, lookupTableUid, ref template))
                {
                    return messaging ? "ERR: the project has no workspace template." : "";
                }
                string url = new Uri(Program.ProjectServerUrl).GetLeftPart(UriPartial.Authority) + "/sites/" + siteName.Replace(" ", "");
                Program.WorkSpace.CreateWssSite(projUid, url, template);
                return Program.WorkSpace.ReadWssData(projUid).ProjWssInfo[0].PROJECT_WORKSPACE_URL;
            }
            catch (SoapException ex)
            {
                if (!messaging) throw;
                return "ERR: " + Program.CatchSoapException(ex);
            }
        }

        public static void CheckOutProject(Guid projectUid, Guid sessionUid, string sessionDescription)
        {
            Program.projectSvc.CheckOutProject(projectUid, sessionUid, sessionDescription);
        }

        public static CustomFieldDataSet getSpecialFeilds()
        {
            return Program.customFields.ReadCustomFields("", false);
        }

        public static DataView getLookUpTable()
        {
            return Program.lookupTable.ReadLookupTables("", false, 0).LookupTables.DefaultView;
        }
    }

    public static class Adeptressource
    {
        public static ProjectTeamDataSet.ProjectTeamDataTable LoadProjectResources(string projUid)
        {
            return Program.projectSvc.ReadProjectTeam(new Guid(projUid)).ProjectTeam;
        }
    }
}
