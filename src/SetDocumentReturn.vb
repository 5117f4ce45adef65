' Manages up to three return photos for one record, stored next to the executable as
' Photo\<bno>-Return1.jpg to -Return3.jpg. For example, bno "A12" gives Photo\A12-Return2.jpg for
' slot 2. On load, each slot's picture box shows its saved file if one exists. Each pick button
' copies a chosen JPG into its slot and reloads the box from that copy. Each delete button clears
' the box and removes the file, and each display button opens the slot file full screen in the
' Windows photo viewer. bno must be set before the form loads, because every path is built from
' it.
Imports System.Drawing
Imports System.IO

Public Class SetDocumentReturn
    ''' <summary>
    ''' Prefix shared by all three slot file names; it is read by Load and by every handler.
    ''' </summary>
    Public bno As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim str As String
            ' The filter limits the dialog to .jpg files, and a cancelled dialog leaves the
            ' picture box untouched.
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            str = od1.FileName
            ' The current image is disposed before the slot file is overwritten, because an image
            ' opened with Image.FromFile keeps its file locked until it is disposed.
            If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
            pic1.Image = Nothing
            If IO.File.Exists(str) Then


                ' The picture is decoded, copied into a new Bitmap, and the original is disposed,
                ' so the displayed bitmap does not keep the chosen file open.
                Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(str)



                Dim bmap As System.Drawing.Image = New Bitmap(img)
                img.Dispose()

                pic1.Image = bmap


                pic1.Image = Nothing
                ' Overwrite is True, so a new pick replaces the earlier photo in slot 1. If the
                ' Photo folder is absent, the copy throws and the Catch below reports it.
                File.Copy(str, Application.StartupPath & "\Photo\" & bno & "-Return1.jpg", True)

                pic1.SizeMode = PictureBoxSizeMode.Zoom

                ' The box is reloaded from the stored copy, so it shows what the slot file now
                ' holds rather than the source file.
                pic1.Load(Application.StartupPath & "\Photo\" & bno & "-Return1.jpg")
            Else

                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            ' The full exception text is shown, including its stack trace.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as Button1_Click, applied to pic2 and the -Return2.jpg slot.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim str As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            str = od1.FileName
            If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
            pic2.Image = Nothing
            If IO.File.Exists(str) Then


                Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(str)



                Dim bmap As System.Drawing.Image = New Bitmap(img)
                img.Dispose()

                pic2.Image = bmap


                pic2.Image = Nothing
                File.Copy(str, Application.StartupPath & "\Photo\" & bno & "-Return2.jpg", True)

                pic2.SizeMode = PictureBoxSizeMode.Zoom

                pic2.Load(Application.StartupPath & "\Photo\" & bno & "-Return2.jpg")
            Else

                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as Button1_Click, applied to pic3 and the -Return3.jpg slot.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim str As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            str = od1.FileName
            If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
            pic3.Image = Nothing
            If IO.File.Exists(str) Then


                Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(str)



                Dim bmap As System.Drawing.Image = New Bitmap(img)
                img.Dispose()

                pic3.Image = bmap


                pic3.Image = Nothing
                File.Copy(str, Application.StartupPath & "\Photo\" & bno & "-Return3.jpg", True)

                pic3.SizeMode = PictureBoxSizeMode.Zoom

                pic3.Load(Application.StartupPath & "\Photo\" & bno & "-Return3.jpg")
            Else

                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub SetDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Missing slot files leave their box empty. Images loaded here with FromFile hold their
        ' files open, which is why the pick and delete handlers dispose the shown image first.
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Return1.jpg") Then
            pic1.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Return1.jpg")
        End If
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Return2.jpg") Then
            pic2.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Return2.jpg")
        End If
        If IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Return3.jpg") Then
            pic3.Image = System.Drawing.Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Return3.jpg")
        End If
    End Sub

    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            ' Disposing first releases the lock taken by FromFile, so the file can then be
            ' deleted. If the box holds no image, this call throws and the empty Catch ends the
            ' handler without any message.
            pic1.Image.Dispose()
            pic1.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Return1.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Return1.jpg")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try

            ' Same order as dele1_Click: release the image, then remove the slot 2 file.
            pic2.Image.Dispose()
            pic2.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Return2.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Return2.jpg")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            ' Same order as dele1_Click: release the image, then remove the slot 3 file.
            pic3.Image.Dispose()
            pic3.Image = Nothing
            IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Return3.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Return3.jpg")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        Dim file As String
        file = Application.StartupPath & "\Photo\" & bno & "-Return1.jpg"

        ' The viewer DLL is chosen by an exact match on the OS name. Only that exact string uses
        ' shimgvw.dll in System32, and every other OS uses PhotoViewer.dll. The DLL path is quoted
        ' with Chr(34), and the image path follows the ImageView_Fullscreen entry point without
        ' quotes.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        Else
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        End If

    End Sub

    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim file As String
        file = Application.StartupPath & "\Photo\" & bno & "-Return2.jpg"

        ' Same viewer choice as disp1_Click, applied to the slot 2 file.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        Else
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        End If
    End Sub

    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim file As String
        file = Application.StartupPath & "\Photo\" & bno & "-Return3.jpg"

        ' Same viewer choice as disp1_Click, applied to the slot 3 file.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\WINDOWS\System32\shimgvw.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        Else
            Process.Start("C:\Windows\System32\rundll32.exe", Chr(34) & "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" & Chr(34) & ", ImageView_Fullscreen " & file)
        End If
    End Sub
End Class
