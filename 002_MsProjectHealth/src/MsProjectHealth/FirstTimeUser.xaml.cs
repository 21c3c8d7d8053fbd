using System.Windows;

namespace MsProjectHealth
{
    /// <summary>
    /// The welcome shown on the first run; once it is closed the gauge counts as set up.
    /// </summary>
    public partial class FirstTimeUser : Window
    {
        public FirstTimeUser()
        {
            InitializeComponent();
        }

        private void Ok_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        protected override void OnClosed(System.EventArgs e)
        {
            base.OnClosed(e);
            Properties.Settings.Default.IsSetUp = true;
            Properties.Settings.Default.Save();
        }
    }
}
