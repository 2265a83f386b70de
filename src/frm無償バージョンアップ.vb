' Looks for a ready CD-ROM drive whose root holds Add_ON.exe and a JB1261 folder. When found, it
' stores that drive in CdD, puts two fixed values into winEtry's key boxes, and closes this form
' and winExT. If no drive matches, it reports that the disc is missing.
Imports System.IO

Public Class frm無償バージョンアップ
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim allDrives() As DriveInfo
        allDrives = DriveInfo.GetDrives()

        CDListBox.Items.Clear()

        Dim eachDrive As DriveInfo
        For Each eachDrive In allDrives
            Console.WriteLine("Drive {0}", eachDrive.Name)
            Console.WriteLine("  File type: {0}", eachDrive.DriveType)
            ' Only CD-ROM drives whose IsReady is true, meaning a disc is present, are listed; the
            ' check compares IsReady's string form.
            If eachDrive.DriveType = DriveType.CDRom Then
                Dt = eachDrive.Name.ToString
                Dim eachCD As DriveInfo = My.Computer.FileSystem.GetDriveInfo(Dt)
                Data = eachCD.IsReady.ToString
                If Data <> "False" Then
                    CDListBox.Items.Add(eachDrive.Name.ToString)
                End If
            End If
        Next

        Dim n As Long = CDListBox.Items.Count
        For i = 1 To n
            Dt = CDListBox.Items.Item(i - 1)
            File1.Path = Dt
            Dim n2 As Integer = File1.Items.Count
            ' Drives whose root shows no files in File1 are skipped; each inner pass checks the
            ' same paths, and the first hit leaves via GoTo.
            If n2 <> 0 Then
                For k = 1 To n2
                    fileLn = Dt & "Add_ON.exe"
                    Dim FG As Boolean = My.Computer.FileSystem.FileExists(fileLn)
                    ' Once Add_ON.exe is found the search ends at skip_1 either way, but CdD and
                    ' the message are set only when JB1261 exists.
                    If FG = True Then
                        fileLn = Dt & "JB1261"
                        FG = My.Computer.FileSystem.DirectoryExists(fileLn)
                        If FG = True Then
                            fileLn = Dt & "Add-on"
                            FG = My.Computer.FileSystem.DirectoryExists(fileLn)
                            CdD = Dt
                            MsgBox("JB1st2000対応「旧約続編」のCDを確認しました。" & vbCrLf & "２つのキーが本登録画面に送られます。", vbInformation, jcbr)
                        End If
                        GoTo skip_1
                    End If
                Next
            End If
        Next

        ' Reached only when no drive matched.
        MsgBox("JB1st2000対応「旧約続編」のCDが挿入されていません。", vbCritical, jcbr)
        Exit Sub

skip_1:
        ' The key boxes on winEtry are filled before this form and winExT close.
        winEtry.JB1Text.Text = "12000"
        winEtry.JBZText.Text = "14976A"

        Me.Close()
        winExT.Close()
    End Sub
End Class
