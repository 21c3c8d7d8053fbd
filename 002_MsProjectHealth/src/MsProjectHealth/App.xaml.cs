using System.Windows;

namespace MsProjectHealth
{
    /// <summary>
    /// This is the application class for the gauge window.
    /// </summary>
    public class App : Application
    {
    }
}
