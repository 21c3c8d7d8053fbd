/*
 * A small always-on-top style gauge window that periodically logs in to a project server, loads
 * the project chosen in settings, and shows its completed-work percentage as a needle angle plus a
 * row of coloured bars comparing remaining work with the remaining working-day capacity. A
 * System.Timers.Timer drives UpdateSpeedometer, so every UI change in that path goes through
 * Dispatcher.Invoke. The timer is switched off during each refresh and while a settings dialog is
 * open, then switched back on, so refreshes do not overlap. The window's dragged position is saved
 * to settings and restored when it loads.
 */
using System;
using System.Windows;
using System.Windows.Input;
using System.Deployment.Application;
using System.Windows.Threading;
using System.Threading;
using System.Windows.Shapes;
using System.Windows.Media;
using System.Windows.Controls;
using ProjTool.ProjectWebSvc;
using System.Timers;
using System.Linq;
using System.Diagnostics;

namespace MsProjectHealth
{
    /// <summary>
    /// Interaction logic for Window1.xaml
    /// </summary>
    public partial class Window1 : Window
    {
        /// <summary>
        /// Starts at 1000 ms; each refresh replaces the interval with the Refresh setting in
        /// seconds. Elapsed is raised on a thread-pool thread, not the UI thread.
        /// </summary>
        System.Timers.Timer timer = new System.Timers.Timer(1000);
        /// <summary>
        /// Set when the link text is pressed, before the press reaches the Grid. While true,
        /// Grid_MouseDown skips DragMove and clears it, so a click on the link text does not also
        /// start a window drag.
        /// </summary>
        bool pageCliced = false;

        public Window1()
        {
            InitializeComponent();

            btnSettings.Click += new RoutedEventHandler(Settings_Click);
            timer.Elapsed += new ElapsedEventHandler(timer_Elapsed);
            Adept.MouseLeftButtonDown += new MouseButtonEventHandler(Adept_MouseDown);
            CloseIcon.MouseLeftButtonDown += new MouseButtonEventHandler(CloseIcon_MouseLeftButtonDown);

            // Scale labels step by 1500/195 ≈ 7.69, so ETC1..ETC14 read 0, 8, 15, 23, 31, 38, 46,
            // 54, 62, 69, 77, 85, 92 and 100%.
            double curr = 1500/ 195d;

            double deg = 0;

            ETC1.Text = deg.ToString() + "%";
            deg += curr;
            ETC2.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC3.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC4.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC5.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC6.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC7.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC8.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC9.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC10.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC11.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC12.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC13.Text = Math.Round(deg).ToString() + "%";
            deg += curr;
            ETC14.Text = Math.Round(deg).ToString() + "%";

            // The close icon and settings button only appear while the mouse is over the canvas.
            MainCanvas.MouseEnter+=new MouseEventHandler(Window1_MouseEnter);
            MainCanvas.MouseLeave+=new MouseEventHandler(Window1_MouseLeave);

        }

        void CloseIcon_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
                if (MessageBox.Show("Are you sure you want to close ?","Closing",MessageBoxButton.YesNo,MessageBoxImage.Asterisk) == MessageBoxResult.Yes)
                    this.Close();
        }

        void Window1_MouseLeave(object sender, MouseEventArgs e)
        {
            CloseIcon.Visibility = Visibility.Hidden;
            btnSettings.Visibility = Visibility.Hidden;
        }

        void Window1_MouseEnter(object sender, MouseEventArgs e)
        {
            CloseIcon.Visibility = Visibility.Visible;
            // The settings button is offered only while the timer is running, so it stays hidden
            // during a refresh or while a dialog is open.
            if (timer.Enabled)
                btnSettings.Visibility = Visibility.Visible;
        }

        void Adept_MouseDown(object sender, MouseButtonEventArgs e)
        {
            pageCliced = true;
            Process.Start("http://www.gauge-vendor.example");
        }

        void Settings_Click(object sender, RoutedEventArgs e)
        {

            // The timer is stopped so no timed refresh runs while the modal dialog blocks;
            // ShowDialog returns only when it closes, and then timing resumes.
            timer.Enabled = false;
            MySettings modal = new MySettings();
            modal.UpdateProjectList += new MySettings.GetProjectList(modal_UpdateProjectList);
            modal.ShowDialog();
            timer.Enabled = true;
            
        }

        /// <summary>
        /// Raised by the settings dialog to ask for an immediate refresh.
        /// </summary>
        void modal_UpdateProjectList()
        {
            UpdateSpeedometer();
            // The dialog is still open: no timed refresh runs until it has closed.
            timer.Enabled = false;
        }

        /// <summary>
        /// Dispatcher.Invoke is synchronous, so the status text is updated before the caller
        /// continues, whichever thread calls it.
        /// </summary>
        void WriteStatus(string stat)
        {
            this.Dispatcher.Invoke(DispatcherPriority.Normal,new Action(
                delegate
                {
                    selectedproject.Text = stat;
                }
                ));            

        }

        void timer_Elapsed(object sender, ElapsedEventArgs e)
        {
            UpdateSpeedometer();
        }

        /// <summary>
        /// DragMove blocks until the button is released, so the Left and Top saved afterwards are
        /// the final dropped position.
        /// </summary>
        private void Grid_MouseDown(object sender, MouseButtonEventArgs e)
        {
            if (!pageCliced)
            {
                this.DragMove();
                MsProjectHealth.Properties.Settings.Default.PosLeft = this.Left;
                MsProjectHealth.Properties.Settings.Default.PosTop = this.Top;
                MsProjectHealth.Properties.Settings.Default.Save();
            }
            // Reset on every press so only the press that hit the link text is skipped.
            pageCliced = false;
        }

        private void UpdateSpeedometer()
        {
            // A Refresh of 60 gives a 60000 ms interval.
            timer.Interval = Properties.Settings.Default.Refresh*1000;
            // Disabled for the slow login and fetch below so another Elapsed cannot start a second
            // refresh meanwhile.
            timer.Enabled = false;
            WriteStatus("Login in to Projectserver 2007...");
            Thread.Sleep(3000);
            if (ProjectConnect.Login())
            {
                // An empty GUID means no project has been chosen yet.
                if (Properties.Settings.Default.SelectedGuid.Length == 0)
                {
                    WriteStatus("Please select a project from settings...");
                }
                else
                {
                    ProjectDataSet selectedPrj = ProjectConnect.GetSelectedProject(Properties.Settings.Default.SelectedGuid);
                    // Written first as the fallback message and replaced by the project name when
                    // the lookup succeeds.
                    WriteStatus("Could not find the project");
                    if (selectedPrj != null)
                    {
                        ShowData(selectedPrj);
                        WriteStatus(selectedPrj.Project[0].PROJ_NAME);
                    }
                }
            }
            else
            {
                // On a failed login the bars are removed and the needle is parked at -100, the 0%
                // position.
                Dispatcher.Invoke(DispatcherPriority.Normal, new Action(
                    delegate
                    {
                        ProjHealth.Children.Clear();
                        needle.Angle = -100;
                    }));
                WriteStatus("Could not login");
            }
            timer.Enabled = true;

        }

        /// <summary>
        /// Maps a percentage linearly onto the needle's -100..100 sweep: 0 gives -100, 50 gives 0,
        /// 100 gives 100. The input is not clamped, so 120 gives 140.
        /// </summary>
        private double CalcAngle(double WorkPrecent)
        {
            double calc = WorkPrecent / 100;
            calc = calc * 200;
            calc = calc - 100;
            return calc;
        }

        private void CalcHealth(ProjectDataSet selectedPrj, double actualTotal, double WorkTotal, int NoResources, DateTime dtStart, DateTime dtFinish)
        {
            try
            {
                // ShowData passes DateTime.MinValue when no tasks remain after filtering; then
                // nothing is drawn and the existing bars stay.
                if (dtStart > DateTime.MinValue)
                {
                    double ETC = WorkTotal - actualTotal;
                    this.ToolTip = selectedPrj.Project[0].PROJ_NAME;
                    // ts.Days truncates toward zero and is negative once the finish date has
                    // passed, in which case the day loop does not run and capacity is zero.
                    TimeSpan ts = dtFinish - DateTime.Now;
                    int MinPerWDay = selectedPrj.Project[0].PROJ_OPT_MINUTES_PER_DAY;
                    // Daily capacity is the project's minutes per day multiplied by NoResources,
                    // which ShowData fills with the count of filtered tasks.
                    MinPerWDay = NoResources * MinPerWDay;
                    double TotalPossibleLeftWork = 0;
                    int countTotalWorkDays = 0;

                    // Counts today through the finish day inclusive, skipping Saturdays and
                    // Sundays; from a Monday with a finish 4 days later, ts.Days is 4 and 5 work
                    // days are counted.
                    for (int i = 0; i <= ts.Days; i++)
                    {
                        DateTime dtDiff = DateTime.Now.AddDays(i);
                        if (dtDiff.DayOfWeek == DayOfWeek.Saturday || dtDiff.DayOfWeek == DayOfWeek.Sunday)
                            continue;
                        countTotalWorkDays++;
                    }
                    TotalPossibleLeftWork = countTotalWorkDays * MinPerWDay;
                    // Converts minutes to hours: 5 days × 3 × 480 minutes = 7200 minutes, so 120.
                    TotalPossibleLeftWork /= 60;

                    // With no remaining work (ETC ≤ 0) a single bar is drawn.
                    int rectcountWithinLimit = 1;
                    double MarginLeft = 0;

                    ProjHealth.Children.Clear();

                    if (ETC > 0)
                    {
                        rectcountWithinLimit = CalcETCHealth(ETC, TotalPossibleLeftWork);
                    }
                    
                    // Bars are 2 px wide at a 4 px pitch; bars 1 to 10 are green-yellow, 11 to 14
                    // yellow, 15 to 18 red.
                    for (int i = 1; i <= rectcountWithinLimit; i++)
                    {
                        Rectangle r1 = new Rectangle();
                        r1.SetValue(Canvas.LeftProperty, MarginLeft);
                        r1.SetValue(FrameworkElement.WidthProperty, 2d);
                        r1.SetValue(FrameworkElement.HeightProperty, 15d);
                        if (i <= 10)
                            r1.Fill = new SolidColorBrush(Colors.GreenYellow);
                        else if (i <= 14)
                            r1.Fill = new SolidColorBrush(Colors.Yellow);
                        else
                            r1.Fill = new SolidColorBrush(Colors.Red);

                        MarginLeft += 4;

                        ProjHealth.Children.Add(r1);
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("ERROR:CalcHealth" + ex.Message);
            }
        }

        /// <summary>
        /// Returns the remaining-work to capacity ratio times ten, truncated and clamped to 1..18.
        /// ETC 90 against 120 gives 0.75, so 7 bars; ETC 180 gives 1.5, so 15 bars, reaching red.
        /// Zero capacity returns 12, the yellow band.
        /// </summary>
        private int CalcETCHealth(double ETC, double TotalPossibleLeftWork)
        {
            int countHighestTone = 1;
            try
            {
                if (TotalPossibleLeftWork == 0)
                    countHighestTone = 12;
                else
                {
                    double percentage = ETC / TotalPossibleLeftWork;
                    countHighestTone = (int)(percentage * 10);
                    if (countHighestTone > 18)
                        countHighestTone = 18;
                    if (countHighestTone < 1)
                        countHighestTone = 1;
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("ERROR:CalcETCHealth" + ex.Message);
            }
            return countHighestTone;
        }

        void ShowData(ProjectDataSet selectedPrj)
        {
            try
            {
                DateTime dt = DateTime.MaxValue;
                DateTime dtFinnish = DateTime.MinValue;
                double TotalWorkPrecent = 0;

                ProjectDataSet.TaskDataTable TaskTable = selectedPrj.Task;
                ProjectDataSet.TaskRow[] Arow = TaskTable.Select() as ProjectDataSet.TaskRow[];

                TotalWorkPrecent = 0;
                // Summary and milestone rows are dropped before every total, date and count below.
                Arow = Arow.Where(ts => !(ts.TASK_IS_MILESTONE || ts.TASK_IS_SUMMARY)).ToArray();

                // Both work sums are divided by 60000 before use, and CalcHealth compares their
                // difference against capacity in hours.
                double TotalActWork = Arow.Sum(ek => ek.TASK_ACT_WORK) / 60000;
                double TotalWork = Arow.Sum(ek => ek.TASK_WORK) / 60000;

                // With no work at all the needle rests at 0%.
                TotalWorkPrecent = TotalWork > 0 ? ((TotalActWork / TotalWork) * 100) : 0;

                // Earliest start and latest finish over the filtered tasks; with none, the start
                // is MinValue, which makes CalcHealth draw nothing.
                dt = Arow.Length > 0 ? Arow.OrderBy(ass => ass.TASK_START_DATE).First().TASK_START_DATE : DateTime.MinValue;
                dtFinnish = Arow.Length > 0 ? Arow.OrderBy(ass => ass.TASK_FINISH_DATE).Last().TASK_FINISH_DATE : DateTime.MaxValue;

                // CalcHealth changes ProjHealth's children and the window ToolTip, so it and the
                // needle update run on the UI thread.
                this.Dispatcher.Invoke(DispatcherPriority.Normal, new Action(
                    delegate
                    {
                        CalcHealth(selectedPrj, TotalActWork, TotalWork, Arow.Length, dt, dtFinnish);
                        needle.Angle = CalcAngle(TotalWorkPrecent);
                    }
                    ));
            }
            catch (Exception ex)
            {
                MessageBox.Show("ERROR:ShowData" + ex.Message);
            }
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // A saved Left of 0 or less is treated as no saved position and the default placement
            // is kept.
            if (Properties.Settings.Default.PosLeft > 0)
            {
                Left = Properties.Settings.Default.PosLeft;
                Top = Properties.Settings.Default.PosTop;
            }

            // Starts the needle at the 0% position before any data is loaded.
            needle.Angle = -100;
            // On first run the welcome dialog, the startup registration and the settings dialog
            // come before the first timed refresh; the settings dialog can already request a
            // refresh through its event.
            if (!Properties.Settings.Default.IsSetUp)
            {
                FirstTimeUser modal = new FirstTimeUser();
                modal.ShowDialog();
                MySettings.SetStartUp();

                MySettings modalset = new MySettings();
                modalset.UpdateProjectList += new MySettings.GetProjectList(modal_UpdateProjectList);
                modalset.ShowDialog();                
            }

            // Enabled here even if a refresh from the settings dialog left it disabled; the first
            // tick follows after the current interval.
            timer.Enabled = true;
        }
    }
}
