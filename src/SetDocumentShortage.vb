''' <summary>
''' A form that manages three scrap photos for the record identified by bno, stored as
''' StartupPath\Photo\&lt;bno&gt;-Scrap1.jpg, -Scrap2.jpg and -Scrap3.jpg. On load it shows
''' whichever of the three files exist in pic1 to pic3. Each Button handler copies a user-chosen JPG
''' over its slot's file and reloads it. Each dele handler clears its picture box and removes the
''' slot file. Each disp handler opens the slot file full screen through rundll32. The slot number
''' in the file name is the only state tying a button, picture box and file together.
''' </summary>
Public Class SetDocumentShortage
    ''' <summary>
    ''' Must be assigned before the form is shown, because the Load handler builds all three file
    ''' paths from it; for example bno "A12" gives StartupPath\Photo\A12-Scrap2.jpg for slot 2.
    ''' </summary>
    Public bno As String

    ''' <summary>
    ''' Replaces slot 1's photo: pick a JPG, release the current image, copy the pick over the slot
    ''' file, then show the copy.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            Dim filepath As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            ' Cancelling the dialog leaves the existing image and file untouched.
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            filepath = od1.FileName

            ' Images loaded by Image.FromFile keep their file open, so the current image is
            ' disposed first; otherwise the overwrite in File.Copy below could fail on the locked
            ' slot file.
            If pic1.Image IsNot Nothing Then pic1.Image.Dispose()
            pic1.Image = Nothing


            If System.IO.File.Exists(filepath) = True Then


                ' The image is drawn into a new Bitmap and the original is disposed at once, so
                ' the chosen source file is not held open.
                Dim photo As System.Drawing.Image = Image.FromFile(filepath)

                Dim oImg As System.Drawing.Image
                oImg = New Bitmap(photo)
                photo.Dispose()

                pic1.Image = oImg
                pic1.Image = Nothing
                ' Overwrite is True, so choosing a photo for a slot that already has one replaces
                ' the old file rather than throwing.
                System.IO.File.Copy(filepath, Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg", True)
                pic1.SizeMode = PictureBoxSizeMode.Zoom
                ' The box is filled from the copied slot file, not the chosen source, so what is
                ' shown matches what is stored.
                pic1.Load(Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg")


            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception

            ' Any failure, such as a missing Photo folder or a locked file, is reported with the
            ' full exception text and leaves the box empty.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, for slot 2 and pic2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            Dim filepath As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            filepath = od1.FileName

            If pic2.Image IsNot Nothing Then pic2.Image.Dispose()
            pic2.Image = Nothing


            If System.IO.File.Exists(filepath) = True Then


                Dim photo As System.Drawing.Image = Image.FromFile(filepath)

                Dim oImg As System.Drawing.Image
                oImg = New Bitmap(photo)
                photo.Dispose()

                pic2.Image = oImg
                pic2.Image = Nothing
                System.IO.File.Copy(filepath, Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg", True)
                pic2.SizeMode = PictureBoxSizeMode.Zoom
                pic2.Load(Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg")


            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, for slot 3 and pic3.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            Dim filepath As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"

            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

            filepath = od1.FileName

            If pic3.Image IsNot Nothing Then pic3.Image.Dispose()
            pic3.Image = Nothing


            If System.IO.File.Exists(filepath) = True Then


                Dim photo As System.Drawing.Image = Image.FromFile(filepath)

                Dim oImg As System.Drawing.Image
                oImg = New Bitmap(photo)
                photo.Dispose()

                pic3.Image = oImg
                pic3.Image = Nothing
                System.IO.File.Copy(filepath, Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg", True)
                pic3.SizeMode = PictureBoxSizeMode.Zoom
                pic3.Load(Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg")


            Else
                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each slot is filled only if its file exists, so a record with only Scrap2 shows just pic2.
    ''' These images stay open on their files until disposed by the Button or dele handlers.
    ''' </summary>
    Private Sub SetDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg") = True Then pic1.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg")
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg") = True Then pic2.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg")
        If System.IO.File.Exists(Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg") = True Then pic3.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg")
    End Sub

    ''' <summary>
    ''' Disposing before deleting releases the file handle taken by Image.FromFile. If pic1 holds no
    ''' image, Dispose throws, the empty Catch swallows it and no file is deleted.
    ''' </summary>
    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            pic1.Image.Dispose()
            pic1.Image = Nothing
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click, for slot 2.
    ''' </summary>
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try
            pic2.Image.Dispose()
            pic2.Image = Nothing
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click, for slot 3.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            pic3.Image.Dispose()
            pic3.Image = Nothing
            System.IO.File.Delete(Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens slot 1's file full screen by running rundll32 with a viewer DLL, its
    ''' ImageView_Fullscreen entry point and the file path as arguments. The file is not checked for
    ''' existence here.
    ''' </summary>
    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        Dim bc As String = Application.StartupPath & "\Photo\" & bno & "-Scrap1" & ".jpg"

        ' The OS name must match this exact string; any other edition or version takes the Else
        ' branch and its other DLL path.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then


            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        Else

            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        End If

    End Sub

    ''' <summary>
    ''' Same as disp1_Click, for the Scrap2 file.
    ''' </summary>
    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim bc As String = Application.StartupPath & "\Photo\" & bno & "-Scrap2" & ".jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then


            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        Else

            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        End If

    End Sub

    ''' <summary>
    ''' Same as disp1_Click, for the Scrap3 file.
    ''' </summary>
    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim bc As String = Application.StartupPath & "\Photo\" & bno & "-Scrap3" & ".jpg"
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then


            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        Else

            Dim Process As String, morePrograms As String
            Process = "C:\Windows\System32\rundll32.exe"
            morePrograms = """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & bc

            System.Diagnostics.Process.Start(Process, morePrograms)

        End If

    End Sub

End Class
