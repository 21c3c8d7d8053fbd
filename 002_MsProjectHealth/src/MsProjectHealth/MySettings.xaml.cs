/*
 * Lets the user edit the gauge's server login, chosen project and refresh interval, all held in
 * Properties.Settings.Default. Loading fills the controls and fetches projects. The list button
 * first copies the typed login into the settings, because ProjectConnect.Login reads only from
 * there. Saving persists every field, closes the window and then raises UpdateProjectList.
 */
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using ProjTool.ProjectWebSvc;

namespace MsProjectHealth
{
    /// <summary>
    /// The gauge's settings: its Project Server login, the project to show and the refresh
    /// interval. Saving raises UpdateProjectList so the gauge reads the project again.
    /// </summary>
    public partial class MySettings : Window
    {
        public delegate void GetProjectList();
        /// <summary>
        /// Raised by Save_Click after saving; it is null when nothing has subscribed, hence the
        /// check there.
        /// </summary>
        public event GetProjectList UpdateProjectList;

        public MySettings()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Starts the gauge when the user logs on.
        /// </summary>
        public static void SetStartUp()
        {
            // CreateSubKey opens the Run key or creates it. Writing the same value name again
            // replaces the entry rather than adding another. The path is quoted so that a folder
            // with spaces stays one command.
            Registry.CurrentUser.CreateSubKey(@"Software\Microsoft\Windows\CurrentVersion\Run")
                .SetValue("MsProjectHealth", "\"" + System.Reflection.Assembly.GetExecutingAssembly().Location + "\"");
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ServerUrl.Text = Properties.Settings.Default.ProjectURL;
            WindowsLogin.IsChecked = Properties.Settings.Default.ProjectTrusted;
            UserName.Text = Properties.Settings.Default.ProjectUserName;
            Password.Password = Properties.Settings.Default.ProjectPassword;
            RefreshSeconds.Text = Properties.Settings.Default.Refresh.ToString();
            // At this point the list is fetched with the saved login, not with anything typed yet.
            ListProjects();
        }

        /// <summary>
        /// Changes the shared settings in memory only. Save_Click persists them, but they stay in
        /// effect for this run even if the window closes unsaved.
        /// </summary>
        private void StoreServer()
        {
            Properties.Settings.Default.ProjectURL = ServerUrl.Text;
            // IsChecked is a nullable bool, so an unset box counts as Forms login.
            Properties.Settings.Default.ProjectTrusted = WindowsLogin.IsChecked == true;
            Properties.Settings.Default.ProjectUserName = UserName.Text;
            Properties.Settings.Default.ProjectPassword = Password.Password;
        }

        private void ListProjects_Click(object sender, RoutedEventArgs e)
        {
            StoreServer();
            ListProjects();
        }

        /// <summary>
        /// Fills the project list from the server and selects the saved project.
        /// </summary>
        private void ListProjects()
        {
            Projects.Items.Clear();
            // The failure text is set first and cleared only after a successful login, so an early
            // return leaves it showing.
            Status.Text = "Could not login";
            if (!ProjectConnect.Login())
                return;
            Status.Text = "";
            foreach (ProjectDataSet.ProjectRow row in ProjTool.project.AdeptReadProjectsList("").Project)
            {
                int i = Projects.Items.Add(new ComboBoxItem { Content = row.PROJ_NAME, Tag = row.PROJ_UID.ToString() });
                // Both sides come from Guid.ToString, so equal uids match. The empty default
                // selects nothing.
                if (row.PROJ_UID.ToString() == Properties.Settings.Default.SelectedGuid)
                    Projects.SelectedIndex = i;
            }
        }

        private void Save_Click(object sender, RoutedEventArgs e)
        {
            StoreServer();
            int seconds;
            // Input such as "0", "-5" or "abc" keeps the old interval, while "30" sets it to 30
            // seconds.
            if (int.TryParse(RefreshSeconds.Text, out seconds) && seconds > 0)
                Properties.Settings.Default.Refresh = seconds;
            if (Projects.SelectedItem != null)
                Properties.Settings.Default.SelectedGuid = (string)((ComboBoxItem)Projects.SelectedItem).Tag;
            Properties.Settings.Default.Save();
            // The settings are already saved when the event fires, so a handler reading them sees
            // the new values.
            Close();
            if (UpdateProjectList != null)
                UpdateProjectList();
        }
    }
}
