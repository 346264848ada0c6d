''' <summary>
''' Entry point that sets visual styles and text rendering defaults before any form exists, then
''' runs Form1 until it closes.
''' </summary>
Friend NotInheritable Class Program
    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New Form1)
    End Sub
End Class
