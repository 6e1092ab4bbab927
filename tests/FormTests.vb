Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices
Imports Scheduler.My
Imports Xunit

Public Class FormTests
    ''' <summary>
    ''' OnCreateMainForm and MainForm are not public, so reflection needs NonPublic together with
    ''' Instance to reach them.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    <Fact>
    Public Sub StartMakesForm1TheMainForm()
        Dim app = MyProject.Application
        app.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        ' MainForm is read from the base type that declares it, and Assert.Same then checks for
        ' the very same instance.
        Dim main = GetType(WindowsFormsApplicationBase).GetProperty("MainForm", Hidden).GetValue(app)
        Assert.Same(MyProject.Forms.Form1, main)
    End Sub

    ' Form1 shown as the program shows it, then its second button clicked.
    Private Shared Function OpenForm7() As Form1
        Dim form1 = MyProject.Forms.Form1
        form1.Show()
        ' PerformClick only fires when the button can be selected, which is why Form1 is shown
        ' before the click.
        form1.Button2.PerformClick()
        Return form1
    End Function

    <Fact>
    Public Sub Form1Button1ShowsForm6()
        MyProject.Forms.Form1.Show()
        MyProject.Forms.Form1.Button1.PerformClick()
        Assert.True(MyProject.Forms.Form6.Visible)
    End Sub

    <Fact>
    Public Sub Form1Button2HidesForm1AndShowsForm7()
        Dim form1 = OpenForm7()
        Assert.False(form1.Visible)
        Assert.True(MyProject.Forms.Form7.Visible)
    End Sub

    <Fact>
    Public Sub Form7BackShowsForm1AndClosesForm7()
        Dim form1 = OpenForm7()
        Dim form7 = MyProject.Forms.Form7
        form7.Button2.PerformClick()
        Assert.True(form1.Visible)
        ' Checking IsDisposed rather than Visible means Form7's back button must close it, not
        ' merely hide it.
        Assert.True(form7.IsDisposed)
    End Sub

    <Fact>
    Public Sub Form7ExitClosesForm1AndForm7()
        Dim form1 = OpenForm7()
        Dim form7 = MyProject.Forms.Form7
        form7.Button1.PerformClick()
        ' Exit is expected to dispose the hidden Form1 too, not only Form7.
        Assert.True(form1.IsDisposed)
        Assert.True(form7.IsDisposed)
    End Sub
End Class
