''' <summary>
''' A form that keeps up to three JPG photos for the value in bno, stored in the application's Photo
''' folder as bno-PO1.jpg, bno-PO2.jpg and bno-PO3.jpg. Each slot N has its own group: picture box
''' picN, picker ButtonN, delete button deleN and full-screen button dispN. All of them work only
''' through that slot's file path, built from the startup path, bno and the slot suffix. bno must be
''' set before the form loads, because the Load handler already builds all three paths from it. Load
''' shows the files that exist. Picking copies a chosen file over the slot file and reloads the box.
''' Deleting releases the box's image and removes the file.
''' </summary>
Public Class SetDocumentPO
    ''' <summary>
    ''' Key for every photo file name, so two forms with the same value read and overwrite the same
    ''' three files.
    ''' </summary>
    Public bno As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim patha As String
            ' The filter only limits what the dialog offers, and the copy is always saved under a
            ' .jpg name.
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            ' Cancel leaves both the box and the stored file untouched.
            If od1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                patha = od1.FileName
                ' An image opened with Image.FromFile at Load keeps its file locked. Disposing it
                ' here frees the slot file so that File.Copy below can overwrite it.
                If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
                pic1.Image = Nothing
                If (System.IO.File.Exists(patha)) Then
                    ' Decoding the file first makes a non-image fail here with an exception. The
                    ' Catch then shows it, and nothing is copied.
                    Dim buffer As System.Drawing.Image = System.Drawing.Image.FromFile(patha)
                    Dim dup As Image = New System.Drawing.Bitmap(buffer)
                    ' Disposing the FromFile image releases its lock on the source file, leaving
                    ' only the in-memory Bitmap copy.
                    buffer.Dispose()
                    buffer = Nothing
                    pic1.Image = dup
                    ' The box is cleared again and the copy disposed, so the box only ever shows
                    ' what pic1.Load reads from the stored file.
                    pic1.Image = Nothing
                    dup.Dispose()
                    ' Overwrite is True, so a repeated pick replaces the slot's earlier photo. If
                    ' the Photo folder is missing, this throws and the Catch shows the message.
                    System.IO.File.Copy(patha, Application.StartupPath & "\Photo\" & bno & "-PO1.jpg", True)
                    ' Zoom is set only here, so images shown by the Load handler keep whatever
                    ' SizeMode the box already has.
                    pic1.SizeMode = PictureBoxSizeMode.Zoom
                    pic1.Load(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg")
                Else
                    MsgBox("FILE Not Exist.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click for slot 2: pic2 and file suffix -PO2.jpg.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim patha As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                patha = od1.FileName
                If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
                pic2.Image = Nothing
                If (System.IO.File.Exists(patha)) Then
                    Dim buffer As System.Drawing.Image = System.Drawing.Image.FromFile(patha)
                    Dim dup As Image = New System.Drawing.Bitmap(buffer)
                    buffer.Dispose()
                    buffer = Nothing
                    pic2.Image = dup
                    pic2.Image = Nothing
                    dup.Dispose()
                    System.IO.File.Copy(patha, Application.StartupPath & "\Photo\" & bno & "-PO2.jpg", True)
                    pic2.SizeMode = PictureBoxSizeMode.Zoom
                    pic2.Load(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg")
                Else
                    MsgBox("FILE Not Exist.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click for slot 3: pic3 and file suffix -PO3.jpg.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim patha As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                patha = od1.FileName
                If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
                pic3.Image = Nothing
                If (System.IO.File.Exists(patha)) Then
                    Dim buffer As System.Drawing.Image = System.Drawing.Image.FromFile(patha)
                    Dim dup As Image = New System.Drawing.Bitmap(buffer)
                    buffer.Dispose()
                    buffer = Nothing
                    pic3.Image = dup
                    pic3.Image = Nothing
                    dup.Dispose()
                    System.IO.File.Copy(patha, Application.StartupPath & "\Photo\" & bno & "-PO3.jpg", True)
                    pic3.SizeMode = PictureBoxSizeMode.Zoom
                    pic3.Load(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg")
                Else
                    MsgBox("FILE Not Exist.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Missing files just leave their box empty. Each loaded image holds its file open until
    ''' disposed, which is why the pick and delete handlers dispose the box image before touching
    ''' the file.
    ''' </summary>
    Private Sub SetDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg") = True Then
            pic1.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg")
        End If
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg") = True Then
            pic2.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg")
        End If
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg") = True Then
            pic3.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg")
        End If
    End Sub

    ''' <summary>
    ''' If pic1 shows no image, the Dispose call throws NullReferenceException. That exception is
    ''' caught silently, so the file is then left on disk.
    ''' </summary>
    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            pic1.Image.Dispose()
            pic1.Image = Nothing
            ' File.Delete does not throw for a file that is already gone. The second delete below
            ' runs only if the file still exists afterwards.
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg")
            If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-PO1.jpg")
        Catch ex As NullReferenceException
        Catch ex As Exception
            ' Other failures, such as a file that is still locked or access that is refused, are
            ' shown as the full exception text.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for pic2 and -PO2.jpg.
    ''' </summary>
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try
            pic2.Image.Dispose()
            pic2.Image = Nothing
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg")
            If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-PO2.jpg")
        Catch ex As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for pic3 and -PO3.jpg.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            pic3.Image.Dispose()
            pic3.Image = Nothing
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg")
            If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-PO3.jpg")
        Catch ex As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored slot 1 file full screen through rundll32. The process is started whether or
    ''' not the file exists.
    ''' </summary>
    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        Dim patha As String
        patha = Application.StartupPath & "\Photo\" & bno & "-PO1.jpg"
        ' The OS name must match this exact string to use shimgvw.dll. Any other name, including
        ' other editions of the same Windows version, takes the Photo Viewer DLL branch.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            ' Chr(34) wraps the DLL path in quotes. The image path after ImageView_Fullscreen is
            ' appended without quotes.
            Dim strAppParam As String = Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        Else
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            ' Same call as above, but the DLL is loaded from the Windows Photo Viewer folder under
            ' Program Files.
            Dim strAppParam As String = Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        End If

    End Sub

    ''' <summary>
    ''' Same as disp1_Click, using the -PO2.jpg file.
    ''' </summary>
    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim patha As String
        patha = Application.StartupPath & "\Photo\" & bno & "-PO2.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            Dim strAppParam As String = Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        Else
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            Dim strAppParam As String = Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click, using the -PO3.jpg file.
    ''' </summary>
    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim patha As String
        patha = Application.StartupPath & "\Photo\" & bno & "-PO3.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            Dim strAppParam As String = Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        Else
            Dim RunCmd As String = "C:\Windows\System32\rundll32.exe"
            Dim strAppParam As String = Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & patha
            Process.Start(RunCmd, strAppParam)
        End If
    End Sub
End Class
