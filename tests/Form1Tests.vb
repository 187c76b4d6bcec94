Imports System.IO
Imports System.Windows.Forms
Imports C_Cleaner
Imports Xunit

' Under Mono the program's Windows paths are relative names, so each test runs in a fresh current folder.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly AppData As String = "C:\Users\" & Environment.UserName & "\AppData\"
    Private ReadOnly Recent As String = AppData & "Roaming\Microsoft\Windows\Recent"
    ''' <summary>
    ''' Read by the field initializer, before the constructor body switches folders, so Dispose can
    ''' return to the folder the test run started in.
    ''' </summary>
    Private ReadOnly StartDirectory As String = Environment.CurrentDirectory
    Private ReadOnly Window As New Form1()

    Public Sub New()
        ' Each test gets a new random folder under the temp path as its current folder, so the
        ' relative "C:\..." names resolve inside it.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        ' Shown so the buttons can be clicked through PerformClick.
        Window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
        Dim work As String = Environment.CurrentDirectory
        ' The original folder is restored before the work folder is deleted, so the process is not
        ' left in a removed folder.
        Environment.CurrentDirectory = StartDirectory
        ' Clears the immutable flag that LockedFile sets, on the whole tree; Directory.Delete
        ' would otherwise fail on locked files.
        Chattr("-i", work)
        Directory.Delete(work, True)
    End Sub

    Private Shared Function MakeFile(folder As String, name As String) As String
        Directory.CreateDirectory(folder)
        Dim item As String = Path.Combine(folder, name)
        File.WriteAllText(item, "x")
        Return item
    End Function

    ' Under Mono a read-only or open file is still deleted, so a locked file is an immutable one (needs root).
    Private Shared Function LockedFile(folder As String, name As String) As String
        Dim item As String = MakeFile(folder, name)
        Chattr("+i", item)
        Return item
    End Function

    Private Shared Sub Chattr(flag As String, item As String)
        ' Waits for chattr to finish so the flag is set or cleared before the next step touches
        ' the file.
        Using run As Process = Process.Start("chattr", "-R " & flag & " """ & item & """")
            run.WaitForExit()
        End Using
    End Sub

    Private Function Clean() As String()
        ' Button2 runs the clean; ListBox1 is then read back as strings in list order.
        CType(Window.Controls("Button2"), Button).PerformClick()
        Return CType(Window.Controls("ListBox1"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub StartsAsTheCCleanerWindowWithItsBackgroundAndIcon()
        Assert.Equal("C Cleaner", Window.Text)
        Assert.NotNull(Window.BackgroundImage)
        ' NotSame only checks that the form's icon object differs from the one a plain new form
        ' gets.
        Assert.NotSame(New Form().Icon, Window.Icon)
    End Sub

    <Fact>
    Public Sub CleanDeletesListsAndCountsFilesAndRecentSubfolders()
        ' The Recent subfolder itself is expected in the list, not the d.lnk inside it.
        Dim deleted As String() = {MakeFile("C:\Windows\Temp", "a.tmp"),
                                   MakeFile(AppData & "Local\Temp", "b.tmp"),
                                   MakeFile(Recent, "c.lnk"),
                                   Path.GetDirectoryName(MakeFile(Path.Combine(Recent, "sub"), "d.lnk"))}

        ' Array equality also checks the order in which the folders are cleaned.
        Assert.Equal(deleted, Clean())
        Assert.All(deleted, Sub(item) Assert.False(File.Exists(item) OrElse Directory.Exists(item), item))
        Assert.Equal("Number Of Deleted Items: 4", Window.Controls("Label2").Text)
    End Sub

    <Fact>
    Public Sub CleanSkipsMissingFoldersAndLockedItemsKeepsNestedFilesAndCountsOnlyItsOwnClick()
        ' There is no Cookies folder: the folders after it are still cleaned.
        Dim nested As String = MakeFile(Path.Combine("C:\Windows\Temp", "sub"), "kept.tmp")
        ' A locked file stays and is not listed; the other files of its folder are still deleted.
        Dim locked As String = LockedFile("C:\Windows\Temp", "locked.tmp")
        Dim temp As String = MakeFile("C:\Windows\Temp", "g.tmp")
        Dim cache As String = MakeFile(AppData & "Local\Google\Chrome\User Data\Default\Cache", "e")
        ' Chrome's cache is still cleaned although the Cookies folder is missing.
        Assert.Equal({temp, cache}, Clean())
        Assert.True(File.Exists(nested) AndAlso File.Exists(locked))

        Dim link As String = MakeFile(Recent, "f.lnk")
        ' The immutable file keeps its held folder from being deleted, so only f.lnk is listed.
        Dim held As String = LockedFile(Path.Combine(Recent, "held"), "h.lnk")
        Assert.Equal({link}, Clean())
        Assert.True(File.Exists(held))
        ' Shows 1, not 3, because it counts only the second click.
        Assert.Equal("Number Of Deleted Items: 1", Window.Controls("Label2").Text)
    End Sub
End Class
