using System.Windows;

namespace clock {
	// Application-level XAML events such as Startup, Exit, and DispatcherUnhandledException
	// can be handled in this file.
	
	public partial class App : Application {
	}
}
