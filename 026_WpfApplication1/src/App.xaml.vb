' Extends the WPF application class with a read-only property that exposes metadata about the
' assembly containing this code.
Imports System
Imports System.Windows
''' <summary>
''' Interaction logic for App.xaml
''' </summary>
Partial Public Class Application
	Inherits System.Windows.Application

	Friend ReadOnly Property Info() As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
		<DebuggerHidden()> Get
			' Each read builds a new AssemblyInfo, because the getter caches nothing.
			Return New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(System.Reflection.Assembly.GetExecutingAssembly())
		End Get
	End Property
End Class
