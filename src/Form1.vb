Imports System.IO

Public Class Form1
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim UserName As String = Environment.UserName()
        ' Cleared first so the count shown at the end covers only this click.
        ListBox1.Items.Clear()
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Windows\Temp")
            ' GetFiles is not recursive, so files in subfolders stay. A missing or unreadable
            ' folder skips only this block, because each folder has its own Try.
            For Each FileName In files
                ' A path is listed only once it is deleted. A file that can't be deleted (locked or
                ' in use) is left out, and the rest of this folder is still cleaned.
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try

            Next
        Catch ex As Exception
        End Try
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Users\" & UserName & "\AppData\Local\Temp")
            For Each FileName In files
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try

            Next
        Catch ex As Exception
        End Try
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Users\" & UserName & "\AppData\Roaming\Microsoft\Windows\Cookies")
            For Each FileName In files
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Users\" & UserName & "\AppData\Local\Microsoft\Windows\Temporary Internet Files")
            For Each FileName In files
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Users\" & UserName & "\AppData\Roaming\Microsoft\Windows\Recent")
            For Each FileName In files
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Try
            ' Arrange string with all file names within a given directory
            Dim files() As String = IO.Directory.GetFiles("C:\Users\" & UserName & "\AppData\Local\Google\Chrome\User Data\Default\Cache")
            For Each FileName In files
                Try
                    File.Delete(FileName)
                    ListBox1.Items.Add(FileName)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Try
            ' Runs after the file pass on the same folder. Each subfolder is removed with all its
            ' contents; one that can't be removed whole is left out, like a locked file.
            Dim directories() As String = IO.Directory.GetDirectories("C:\Users\" & UserName & "\AppData\Roaming\Microsoft\Windows\Recent")
            For Each DirName In directories
                Try
                    My.Computer.FileSystem.DeleteDirectory(DirName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ListBox1.Items.Add(DirName)
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        ' Each subfolder counts as one item, however many files it held.
        Label2.Text = "Number Of Deleted Items: " & ListBox1.Items.Count()
    End Sub
   
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://store.example/")
    End Sub
End Class
