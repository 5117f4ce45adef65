' Attaches up to three JPG images to the record identified by bno. Each image is stored as a copy
' in the Photo folder next to the executable, named bno followed by "-Issue1.jpg", "-Issue2.jpg"
' or "-Issue3.jpg". Each slot has a browse button, a delete button and a display button, and all
' three build the same file path from bno, so bno must be assigned before the form loads. On load,
' any slot file that exists is shown in its picture box. Browsing overwrites the slot file and
' reloads it, deleting clears the box and removes the file, and display opens the stored file full
' screen with rundll32.
Imports System.IO
Public Class SetDocumentIssue

    ''' <summary>
    ''' Record key shared by every handler. It is the prefix of all three slot file names, and Load
    ''' reads it, so the caller sets it before showing the form.
    ''' </summary>
    Public bno As String
    ''' <summary>
    ''' Slot 1 browse: copies the chosen JPG over the slot 1 file, then shows that copy in pic1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim strFileName1 As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            Dim res As DialogResult
            res = od1.ShowDialog()
            ' Cancelling leaves both the picture box and the stored file unchanged.
            If res = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            strFileName1 = od1.FileName

            ' The image shown at load came from Image.FromFile, which keeps the slot file open
            ' until disposed. Disposing it first lets File.Copy overwrite that file.
            If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
            pic1.Image = Nothing
            Dim path3 As String = strFileName1
            If System.IO.File.Exists(path3) = True Then

                Dim img As Image = Image.FromFile(strFileName1)

                ' Drawing into a new Bitmap and disposing the file-backed image releases the
                ' chosen source file.
                Dim bmp As Image = New Bitmap(img)
                img.Dispose()

                pic1.Image = bmp

                pic1.Image = Nothing
                ' The overwrite flag True replaces an existing slot file. If the Photo folder is
                ' absent, the copy throws and the Catch below reports it.
                File.Copy(strFileName1, Application.StartupPath + "\Photo\" + bno + "-Issue1.jpg", True)


                pic1.SizeMode = PictureBoxSizeMode.Zoom
                ' The box now displays the stored copy rather than the file the user picked, so it
                ' matches what delete and display act on.
                pic1.Load(Application.StartupPath + "\Photo\" + bno + "-Issue1.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            ' Any failure, such as an unreadable image or a locked file, is shown as the full
            ' exception text.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 2 browse, with the same steps as slot 1 but using pic2 and the "-Issue2.jpg" file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            Dim strFileName1 As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            Dim res As DialogResult
            res = od1.ShowDialog()
            If res = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            strFileName1 = od1.FileName

            If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
            pic2.Image = Nothing
            Dim path3 As String = strFileName1
            If System.IO.File.Exists(path3) = True Then

                Dim img As Image = Image.FromFile(strFileName1)

                Dim bmp As Image = New Bitmap(img)
                img.Dispose()

                pic2.Image = bmp

                pic2.Image = Nothing
                File.Copy(strFileName1, Application.StartupPath + "\Photo\" + bno + "-Issue2.jpg", True)


                pic2.SizeMode = PictureBoxSizeMode.Zoom
                pic2.Load(Application.StartupPath + "\Photo\" + bno + "-Issue2.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 3 browse, with the same steps as slot 1 but using pic3 and the "-Issue3.jpg" file.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            Dim strFileName1 As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            Dim res As DialogResult
            res = od1.ShowDialog()
            If res = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            strFileName1 = od1.FileName

            If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
            pic3.Image = Nothing
            Dim path3 As String = strFileName1
            If System.IO.File.Exists(path3) = True Then

                Dim img As Image = Image.FromFile(strFileName1)

                Dim bmp As Image = New Bitmap(img)
                img.Dispose()

                pic3.Image = bmp

                pic3.Image = Nothing
                File.Copy(strFileName1, Application.StartupPath + "\Photo\" + bno + "-Issue3.jpg", True)


                pic3.SizeMode = PictureBoxSizeMode.Zoom
                pic3.Load(Application.StartupPath + "\Photo\" + bno + "-Issue3.jpg")
            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows each slot file that exists, and a missing file leaves its box empty. Image.FromFile
    ''' holds each file open, which is why the browse and delete handlers dispose the image before
    ''' touching the file.
    ''' </summary>
    Private Sub SetDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim path2 As String = Application.StartupPath + "\Photo\" + bno + "-Issue1.jpg"
        If System.IO.File.Exists(path2) = True Then
            pic1.Image = Image.FromFile(Application.StartupPath + "\Photo\" + bno + "-Issue1.jpg")
        End If

        Dim path3 As String = Application.StartupPath + "\Photo\" + bno + "-Issue2.jpg"
        If System.IO.File.Exists(path3) = True Then
            pic2.Image = Image.FromFile(Application.StartupPath + "\Photo\" + bno + "-Issue2.jpg")
        End If

        Dim path4 As String = Application.StartupPath + "\Photo\" + bno + "-Issue3.jpg"
        If System.IO.File.Exists(path4) = True Then
            pic3.Image = Image.FromFile(Application.StartupPath + "\Photo\" + bno + "-Issue3.jpg")
        End If
    End Sub

    ''' <summary>
    ''' Slot 1 delete. The image must be disposed before File.Delete, because the loaded image holds
    ''' the file open.
    ''' </summary>
    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            ' When pic1 is empty, Image is Nothing and this call throws NullReferenceException.
            ' That exception is swallowed silently, so the file delete is skipped as well.
            pic1.Image.Dispose()
            pic1.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" + bno + "-Issue1.jpg")
        Catch ex As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 2 delete, following the same order and empty-slot behaviour as slot 1.
    ''' </summary>
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try
            pic2.Image.Dispose()
            pic2.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" + bno + "-Issue2.jpg")
        Catch ex As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 3 delete, following the same order and empty-slot behaviour as slot 1.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            pic3.Image.Dispose()
            pic3.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" + bno + "-Issue3.jpg")

        Catch ex As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Slot 1 display: runs rundll32 with a viewer DLL and its ImageView_Fullscreen entry point on
    ''' the stored file, without checking that the file exists.
    ''' </summary>
    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        Dim path As String = Application.StartupPath + "\Photo\" + bno + "-Issue1.jpg"
        ' The name must match exactly to use the System32 viewer DLL. Any other OS name, including
        ' other Windows 10 editions, uses the DLL under Program Files.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            ' Chr(34) wraps the DLL path in quotes so spaces in it survive. The image path is
            ' appended after the entry point name without quotes.
            Dim Argument1 As String = "" + Chr(34) + "C:\WINDOWS\System32\shimgvw.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        Else
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            Dim Argument1 As String = "" + Chr(34) + "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        End If
    End Sub

    ''' <summary>
    ''' Slot 2 display, choosing the DLL the same way but passing the "-Issue2.jpg" path.
    ''' </summary>
    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim path As String = Application.StartupPath + "\Photo\" + bno + "-Issue2.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            Dim Argument1 As String = "" + Chr(34) + "C:\WINDOWS\System32\shimgvw.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        Else
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            Dim Argument1 As String = "" + Chr(34) + "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        End If
    End Sub

    ''' <summary>
    ''' Slot 3 display, choosing the DLL the same way but passing the "-Issue3.jpg" path.
    ''' </summary>
    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim path As String = Application.StartupPath + "\Photo\" + bno + "-Issue3.jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            Dim Argument1 As String = "" + Chr(34) + "C:\WINDOWS\System32\shimgvw.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        Else
            Dim FileName1 As String = "C:\Windows\System32\rundll32.exe"
            Dim Argument1 As String = "" + Chr(34) + "C:\Program Files\Windows Photo Viewer\PhotoViewer.dll" + Chr(34) + ", ImageView_Fullscreen " + path
            System.Diagnostics.Process.Start(FileName1, Argument1) 'display image
        End If
    End Sub
End Class
