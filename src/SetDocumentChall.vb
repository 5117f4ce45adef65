''' <summary>
''' Manages up to six JPG document images for one record, each stored as
''' Application.StartupPath\Photo\&lt;bno&gt;-DocumentN.jpg with N from 1 to 6. On load, each stored
''' file that exists is shown in the matching box pic1 to pic6. ButtonN copies a picked JPG into
''' slot N and shows it, deleN clears slot N and deletes its file, and dispN opens the stored file
''' full screen in an external viewer. Every path is built from the shared field bno, so it has to
''' be set before the form loads. Boxes filled at load keep their file open until their image is
''' disposed, so each change disposes the box image first.
''' </summary>
Public Class SetDocumentChall
    ''' <summary>
    ''' Record key placed in every file name; it is read at load and by every handler but never
    ''' assigned in this class. Example: bno "17" gives slot 3 the file Photo\17-Document3.jpg.
    ''' </summary>
    Public bno As String


    ''' <summary>
    ''' Replaces slot 1 with a JPG chosen by the user; Button2 to Button6 repeat these steps for
    ''' their own box and DocumentN.jpg name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim f As String
            ' The filter offers only .jpg files, and the copy is named -Document1.jpg whatever
            ' file is picked.
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            ' Cancelling returns before anything is touched, so the box and the stored file stay
            ' as they were.
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            ' Disposing the shown image releases the file that Image.FromFile opened at load, so
            ' the copy below can overwrite it.
            If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
            pic1.Image = Nothing
            ' If the picked file has vanished, the box is left empty while the old stored file
            ' stays on disk.
            If IO.File.Exists(f) Then
                ' Image.FromFile throws for a file that is not a readable image, so the catch
                ' reports it before anything is copied.
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic1.Image = oBitMap
                pic1.Image = Nothing
                oBitMap.Dispose()
                ' Overwrite is True, so picking again replaces the earlier copy; if the Photo
                ' folder does not exist the copy throws into the catch.
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document1.jpg", True)
                pic1.SizeMode = PictureBoxSizeMode.Zoom
                ' The box is loaded from the stored copy rather than the source, so it shows the
                ' same file that disp1 opens.
                pic1.Load(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            ' Shows the full exception text, stack trace included, and leaves the slot in whatever
            ' state it had reached.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as Button1_Click for slot 2, writing and showing -Document2.jpg in pic2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim f As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            ' Releases the file opened at load so the copy to -Document2.jpg can replace it.
            If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
            pic2.Image = Nothing
            If IO.File.Exists(f) Then
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic2.Image = oBitMap
                pic2.Image = Nothing
                oBitMap.Dispose()
                ' The copy is named from bno at click time, so changing bno after load writes to a
                ' different record's name.
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document2.jpg", True)
                pic2.SizeMode = PictureBoxSizeMode.Zoom
                pic2.Load(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as Button1_Click for slot 3, using pic3 and -Document3.jpg.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim f As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
            pic3.Image = Nothing
            If IO.File.Exists(f) Then
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic3.Image = oBitMap
                pic3.Image = Nothing
                oBitMap.Dispose()
                ' An existing -Document3.jpg is replaced because overwrite is True.
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document3.jpg", True)
                pic3.SizeMode = PictureBoxSizeMode.Zoom
                pic3.Load(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click for slot 4, using pic4 and -Document4.jpg.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim f As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            If pic4.Image IsNot Nothing Then pic4.Image.Dispose()
            pic4.Image = Nothing
            If IO.File.Exists(f) Then
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic4.Image = oBitMap
                pic4.Image = Nothing
                oBitMap.Dispose()
                ' Failures here, such as a locked or missing target folder, end in the catch with
                ' the box already cleared.
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document4.jpg", True)
                pic4.SizeMode = PictureBoxSizeMode.Zoom
                pic4.Load(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as Button1_Click for slot 5, using pic5 and -Document5.jpg.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            Dim f As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            If pic5.Image IsNot Nothing Then pic5.Image.Dispose()
            pic5.Image = Nothing
            If IO.File.Exists(f) Then
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic5.Image = oBitMap
                pic5.Image = Nothing
                oBitMap.Dispose()
                ' Copies from the picked file, not from the decoded bitmap, so the stored file
                ' keeps the source bytes unchanged.
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document5.jpg", True)
                pic5.SizeMode = PictureBoxSizeMode.Zoom
                pic5.Load(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as Button1_Click for slot 6, using pic6 and -Document6.jpg.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Dim f As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            f = od1.FileName
            If pic6.Image IsNot Nothing Then pic6.Image.Dispose()
            pic6.Image = Nothing
            If IO.File.Exists(f) Then
                Dim img As Image = Image.FromFile(f)
                Dim oBitMap As Image
                oBitMap = New Bitmap(img)
                img.Dispose()
                pic6.Image = oBitMap
                pic6.Image = Nothing
                oBitMap.Dispose()
                IO.File.Copy(f, Application.StartupPath & "\Photo\" & bno & "-Document6.jpg", True)
                pic6.SizeMode = PictureBoxSizeMode.Zoom
                ' After this the box shows slot 6 in Zoom mode, which keeps the picture's aspect
                ' ratio inside the box.
                pic6.Load(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Fills each box whose stored file exists and leaves the others empty; the slots are checked
    ''' independently, so any mix of present and missing files works.
    ''' </summary>
    Private Sub SetDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Image.FromFile keeps this file open while it is shown, which is why the Button and dele
        ' handlers dispose the image before copying over or deleting the file.
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg") Then pic1.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg")
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg") Then pic2.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg")
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg") Then pic3.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg")
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg") Then pic4.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg")
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg") Then pic5.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg")
        ' Exceptions from FromFile, such as an unreadable stored file, are not caught inside this
        ' handler.
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg") Then pic6.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg")
    End Sub

#Region "REMOVE"
    ''' <summary>
    ''' Clears slot 1 and deletes its file. When the box holds no image, only the file is deleted;
    ''' any error is shown to the user.
    ''' </summary>
    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            ' The image must be disposed before the delete, because an image from Image.FromFile
            ' holds its file open until disposed.
            If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
            pic1.Image = Nothing
            ' File.Delete does nothing for a missing file when the Photo folder exists, so
            ' clearing an empty slot shows no message.
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg")
            ' A second delete through My.Computer.FileSystem.DeleteFile runs only when the file is
            ' still there after the first.
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document1.jpg")
        Catch ex As Exception
            ' The message carries the full exception text; by then the box has already been
            ' cleared.
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for slot 2 and -Document2.jpg.
    ''' </summary>
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try
            If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
            pic2.Image = Nothing
            ' Runs after the dispose above so the file opened at load is no longer held.
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg")
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document2.jpg")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for slot 3 and -Document3.jpg.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
            pic3.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg")
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document3.jpg")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for slot 4 and -Document4.jpg.
    ''' </summary>
    Private Sub dele4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele4.Click
        Try
            If pic4.Image IsNot Nothing Then pic4.Image.Dispose()
            pic4.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg")
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document4.jpg")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for slot 5 and -Document5.jpg.
    ''' </summary>
    Private Sub dele5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele5.Click
        Try
            If pic5.Image IsNot Nothing Then pic5.Image.Dispose()
            pic5.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg")
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document5.jpg")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click for slot 6 and -Document6.jpg.
    ''' </summary>
    Private Sub dele6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele6.Click
        Try
            If pic6.Image IsNot Nothing Then pic6.Image.Dispose()
            pic6.Image = Nothing
            ' The box is cleared before this delete runs, so even if the delete throws, the slot
            ' already shows empty.
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg")
            If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg") Then My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Document6.jpg")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Opens slot 1's stored file full screen by running rundll32 with a viewer library's
    ''' ImageView_Fullscreen entry; disp2 to disp6 differ only in the file name.
    ''' </summary>
    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        ' Built from bno at click time, the same way the Button and dele handlers build it.
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document1.jpg"
        ' Exact string comparison: only the full name Microsoft Windows 10 Enterprise takes the
        ' shimgvw.dll branch, and every other value, other editions included, uses PhotoViewer.dll
        ' under Program Files.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            ' The library path is quoted, followed by the entry point and the unquoted picture
            ' path. Example: with bno "17" the arguments end in ", ImageView_Fullscreen
            ' <StartupPath>\Photo\17-Document1.jpg".
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            ' There is no Try and no existence check here, so a missing slot file is handed to the
            ' viewer as is and an exception from Process.Start leaves the handler.
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            ' Same argument layout as above, pointing at the Photo Viewer library instead.
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click for -Document2.jpg.
    ''' </summary>
    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document2.jpg"
        ' Any OS name other than the exact Enterprise string falls to the PhotoViewer.dll branch.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click for -Document3.jpg.
    ''' </summary>
    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document3.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            ' The picture path is appended unquoted, after the entry point name.
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click for -Document4.jpg.
    ''' </summary>
    Private Sub disp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp4.Click
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document4.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            ' Starts the viewer and returns at once; the form does not wait for it to close.
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click for -Document5.jpg.
    ''' </summary>
    Private Sub disp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp5.Click
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document5.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            ' rundll32 is started by its full System32 path in both branches.
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub

    ''' <summary>
    ''' Same as disp1_Click for -Document6.jpg.
    ''' </summary>
    Private Sub disp6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp6.Click
        Dim pic_path As String = Application.StartupPath & "\Photo\" & bno & "-Document6.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            ' Quotes go only around the library path, so the picture path follows it unquoted
            ' after ImageView_Fullscreen.
            Dim StartInfo_Arguments As String = """" & "C:\WINDOWS\System32\shimgvw.dll" & """" & ", ImageView_Fullscreen " & pic_path
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        Else
            Dim StartInfo_FileName As String = "C:\Windows\System32\rundll32.exe"
            Dim StartInfo_Arguments As String = """" & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & """" & ", ImageView_Fullscreen " & pic_path
            ' As in every disp handler, nothing checks whether the slot file exists before the
            ' viewer is started.
            System.Diagnostics.Process.Start(StartInfo_FileName, StartInfo_Arguments)
        End If
    End Sub


End Class
