' Keeps up to three JPG documents for the record identified by bno, each stored under the
' application folder as Photo\<bno>-Transfer1.jpg, -Transfer2.jpg or -Transfer3.jpg and shown in
' pic1, pic2 or pic3. On load, any stored files are shown. A Button handler copies a chosen file
' into its slot. A dele handler removes a slot's file, and a disp handler opens it full screen in
' an external viewer. bno is the only shared state and must be set before the form loads, because
' every path is built from it at the moment of use.
Imports System.IO

Public Class SetDocumentTrans
    ''' <summary>
    ''' Record identifier placed in front of each stored file name. For example, "A12" gives
    ''' Photo\A12-Transfer1.jpg for the first slot.
    ''' </summary>
    Public bno As String
    ''' <summary>
    ''' Fills slot 1 from a file the user picks, replacing any file already stored for this bno.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim fname As String
            ' The filter string has the form description|pattern, so the dialog lists only *.jpg
            ' files.
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            fname = od1.FileName
            ' Images loaded with Image.FromFile in Load keep their file open. Disposing the old
            ' image here releases that handle so the overwriting copy below can replace the file.
            If Me.pic1.Image IsNot Nothing Then Me.pic1.Image.Dispose()
            Me.pic1.Image = Nothing

            If File.Exists(fname) Then
                ' Decoding the picked file first means a file that is not a readable image throws
                ' here and lands in the Catch before anything is copied.
                Dim img As Image = Image.FromFile(fname)
                Dim myImage As Drawing.Image
                myImage = New Bitmap(img)
                img.Dispose()
                Me.pic1.Image = myImage
                Me.pic1.Image = Nothing
                myImage.Dispose()
                ' Passing True lets the copy overwrite an earlier file for this slot. The original
                ' file bytes are copied, not the decoded bitmap.
                File.Copy(fname, Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg", True)
                Me.pic1.SizeMode = PictureBoxSizeMode.Zoom
                ' Reloading from the stored copy makes the box show exactly what was saved.
                pic1.Load(Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg")
            Else

                MsgBox("FILE Not Exist.")

            End If
        Catch ex As Exception
            ' ex.ToString shows the exception type, message and stack trace.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, for pic2 and the -Transfer2.jpg file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim fname As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            fname = od1.FileName
            If Me.pic2.Image IsNot Nothing Then Me.pic2.Image.Dispose()
            Me.pic2.Image = Nothing

            If File.Exists(fname) Then
                Dim img As Image = Image.FromFile(fname)
                Dim myImage As Drawing.Image
                myImage = New Bitmap(img)
                img.Dispose()
                Me.pic2.Image = myImage
                Me.pic2.Image = Nothing
                myImage.Dispose()
                File.Copy(fname, Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg", True)
                Me.pic2.SizeMode = PictureBoxSizeMode.Zoom
                pic2.Load(Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg")
            Else

                MsgBox("FILE Not Exist.")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as Button1_Click, for pic3 and the -Transfer3.jpg file.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim fname As String
            od1.Filter = "JPG files (*.jpg)|*.jpg"
            If od1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            fname = od1.FileName
            If Me.pic3.Image IsNot Nothing Then Me.pic3.Image.Dispose()
            Me.pic3.Image = Nothing

            If File.Exists(fname) Then
                Dim img As Image = Image.FromFile(fname)
                Dim myImage As Drawing.Image
                myImage = New Bitmap(img)
                img.Dispose()
                Me.pic3.Image = myImage
                Me.pic3.Image = Nothing
                myImage.Dispose()
                File.Copy(fname, Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg", True)
                Me.pic3.SizeMode = PictureBoxSizeMode.Zoom
                pic3.Load(Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg")
            Else

                MsgBox("FILE Not Exist.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows each slot whose file already exists and leaves the other slots empty. These images
    ''' keep their files open until disposed, which is why the choose and delete handlers dispose
    ''' first.
    ''' </summary>
    Private Sub SetDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If File.Exists(Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg") Then
            Me.pic1.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg")
        End If
        If File.Exists(Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg") Then
            Me.pic2.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg")
        End If
        If File.Exists(Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg") Then
            Me.pic3.Image = Image.FromFile(Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg")
        End If
    End Sub

    ''' <summary>
    ''' Clears slot 1 and deletes its stored file. An IOException or UnauthorizedAccessException is
    ''' shown to the user. Any other exception is caught without a message.
    ''' </summary>
    Private Sub dele1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele1.Click
        Try
            ' The image is disposed before deleting so the file handle held since Load is
            ' released. Otherwise the delete would raise an IOException.
            Me.pic1.Image.Dispose()
            Me.pic1.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg")
        Catch ex As FileNotFoundException
            ' The second delete finds the file already removed by the first.
        Catch ex As IOException
            MsgBox(ex.ToString)
        Catch ex As UnauthorizedAccessException
            MsgBox(ex.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click, for pic2 and -Transfer2.jpg. The empty FileNotFoundException
    ''' catch plays the same role as in dele1_Click.
    ''' </summary>
    Private Sub dele2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele2.Click
        Try
            Me.pic2.Image.Dispose()
            Me.pic2.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg")
        Catch ex As FileNotFoundException
        Catch ex As IOException
            MsgBox(ex.ToString)
        Catch ex As UnauthorizedAccessException
            MsgBox(ex.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as dele1_Click, for pic3 and -Transfer3.jpg.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        Try
            Me.pic3.Image.Dispose()
            Me.pic3.Image = Nothing
            File.Delete(Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg")
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg")
        Catch ex As FileNotFoundException
        Catch ex As IOException
            MsgBox(ex.ToString)
        Catch ex As UnauthorizedAccessException
            MsgBox(ex.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens slot 1's stored file full screen through rundll32 and the ImageView_Fullscreen entry
    ''' point. The path is built fresh from bno and is not checked for existence.
    ''' </summary>
    Private Sub disp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp1.Click
        Dim filePath As String
        filePath = Application.StartupPath & "\Photo\" & bno & "-Transfer1.jpg"
        'Call file.

        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            ' This branch runs only when OSFullName equals this string exactly. Any other edition,
            ' such as "Microsoft Windows 10 Pro", takes the PhotoViewer.dll branch below.
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & filePath)
        Else
            ' Same entry point, loaded from the Windows Photo Viewer DLL under Program Files.
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & filePath)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as disp1_Click, for the -Transfer2.jpg file.
    ''' </summary>
    Private Sub disp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp2.Click
        Dim filePath As String
        filePath = Application.StartupPath & "\Photo\" & bno & "-Transfer2.jpg"
        'Call file.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & filePath)
        Else
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & filePath)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as disp1_Click, for the -Transfer3.jpg file.
    ''' </summary>
    Private Sub disp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disp3.Click
        Dim filePath As String
        filePath = Application.StartupPath & "\Photo\" & bno & "-Transfer3.jpg"
        'Call file.
        If My.Computer.Info.OSFullName = "Microsoft Windows 10 Enterprise" Then
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\WINDOWS\System32\shimgvw.dll"", ImageView_Fullscreen " & filePath)
        Else
            System.Diagnostics.Process.Start("C:\Windows\System32\rundll32.exe", "" & """C:\Program Files\Windows Photo Viewer\PhotoViewer.dll"", ImageView_Fullscreen " & filePath)
        End If
    End Sub
End Class
