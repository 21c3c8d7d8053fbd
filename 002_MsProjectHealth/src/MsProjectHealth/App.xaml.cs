using System.Windows;

namespace MsProjectHealth
{
    /// <summary>
    /// This is the application class for the gauge window.
    /// </summary>
    public partial class App : Application
    {
        // Application-level XAML events such as Startup, Exit, and DispatcherUnhandledException
        // can be handled in this file.
    }
}
