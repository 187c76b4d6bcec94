Imports System.IO
Imports System.Windows.Forms
Imports C_Cleaner
Imports Xunit

' Under Mono the program's Windows paths are relative names, so each test runs in a fresh current folder.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly AppData As String = "C:\Users\" & Environment.UserName & "\AppData\"
    Private ReadOnly Recent As String = AppData & "Roaming\Microsoft\Windows\Recent"
    Private ReadOnly StartDirectory As String = Environment.CurrentDirectory
    Private ReadOnly Window As New Form1()

    Public Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        Dim work As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = StartDirectory
        Directory.Delete(work, True)
    End Sub

    Private Shared Function MakeFile(folder As String, name As String) As String
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, name), "x")
        Return Path.Combine(folder, name)
    End Function

    Private Function Clean() As String()
        CType(Window.Controls("Button2"), Button).PerformClick()
        Return CType(Window.Controls("ListBox1"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub StartsAsTheCCleanerWindowWithItsBackgroundAndIcon()
        Assert.Equal("C Cleaner", Window.Text)
        Assert.NotNull(Window.BackgroundImage)
        Assert.NotSame(New Form().Icon, Window.Icon)
    End Sub
End Class
