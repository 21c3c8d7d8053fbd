// Stand-in for the maker's licence library (LicenseManager.AdeptLicense). It always refuses: checkLicense
// answers Status.TrialExpired, Daysleft is negative, isActivated is False, and no member, setting or date
// changes that. Only the members the add-in calls.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace LicenseManager
{
    public class AdeptLicense
    {
        public enum Status { Valid = 0, Warning = 1, Expired = 2, TrialExpired = 3, Invalid = 4, BadData = 5 }

        public Status checkLicense() => Status.TrialExpired;
        public int Daysleft => -1;
        public bool isActivated => false;
        public string EvaluationText => "This copy is not licensed.";
        /// <summary>Kept for the caller, which moves it to today; it does not affect the answers.</summary>
        public DateTime InstalledDate { get; set; } = DateTime.Today;
        public void InitLicense() { }
        public void resetall() { }

        /// <summary>A plain modal dialog (title "Licence") saying the copy is not licensed.</summary>
        public void OpenSplash()
        {
            using (var f = new Form { Text = "Licence", FormBorderStyle = FormBorderStyle.FixedDialog, StartPosition = FormStartPosition.CenterScreen,
                ClientSize = new Size(320, 110), MaximizeBox = false, MinimizeBox = false, ShowInTaskbar = false })
            {
                var ok = new Button { Text = "OK", DialogResult = DialogResult.OK, Location = new Point(230, 70) };
                f.Controls.Add(new Label { Text = EvaluationText + " The trial period is over.", Location = new Point(12, 15), Size = new Size(296, 40) });
                f.Controls.Add(ok);
                f.AcceptButton = ok;
                f.ShowDialog();
            }
        }
    }
}
