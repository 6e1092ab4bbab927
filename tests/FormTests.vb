Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Xunit

Public Class FormTests
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    <Fact>
    Public Sub StartMakesForm1TheMainForm()
        Dim app = Global.Scheduler.My.MyProject.Application
        app.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Dim main = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", Hidden).GetValue(app)
        Assert.Same(Global.Scheduler.My.MyProject.Forms.Form1, main)
    End Sub
End Class
