Imports System.Reflection

Public Class StartTests
    <Fact>
    Public Sub MenuIsTheMainFormAndOpensTheChosenEditor()
        Ui.Run(Sub()
                   Dim app As New bellera.My.MyApplication
                   Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                   GetType(bellera.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                   Dim main = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", flags).GetValue(app)
                   Assert.Same(bellera.My.MyProject.Forms.SplashScreen1, main)
                   bellera.My.MyProject.Forms.SplashScreen1.Show()
                   bellera.My.MyProject.Forms.SplashScreen1.天下统一5日文103ToolStripMenuItem.PerformClick()
                   Assert.Equal("tenka5", game_choice)
                   Assert.Equal("3", vertion)
                   Assert.False(bellera.My.MyProject.Forms.SplashScreen1.Visible)
                   Assert.True(bellera.My.MyProject.Forms.Formtenka5.Visible)
               End Sub)
    End Sub
End Class
