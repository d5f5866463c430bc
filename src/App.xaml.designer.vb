Option Strict On
Option Explicit On


Partial Public Class Application
	
	<System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")> _
	Public Sub InitializeComponent()
		
		Me.StartupUri = New System.Uri("Login.xaml", System.UriKind.Relative)
		
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCodeAttribute(), _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"), _
	 System.STAThreadAttribute()> _
	Public Shared Sub Main()
		Dim app As Application = New Application
		app.InitializeComponent
		app.Run
	End Sub
	
End Class
