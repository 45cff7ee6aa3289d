' Manages the settings form's single picture. The browse button checks a chosen image's type, file
' size and pixel size before showing it, ShowPicture loads a saved picture by name or a
' placeholder, and the clear button swaps in a blank image. Two fields carry the state:
' _currentPicturePath is the picture on display and _selectedFilePath is the file to keep.
' GetPictureName consumes _selectedFilePath, so it returns a name only after a browse or
' ShowPicture call has set it.
Imports System.IO
Partial Public Class frmSetting
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub OnBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Dim OpenFD As OpenFileDialog
        OpenFD = New OpenFileDialog

        With OpenFD
            .Title = "Please select the image of Room Service you want and press the open button."
            .Filter = "All image Files(*.BMP;*.JPG;*.GIF;*.PNG)|*.BMP;*.JPG;*.GIF;*.PNG"
            .FilterIndex = 1
            .CheckFileExists = True
        End With

        If OpenFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The type check comes first, so the size checks below only run on files the helper
            ' accepts as images.
            If Support.IniFile.IsValidImageFile(OpenFD.FileName) = False Then
                Dim DRInvalid As DialogResult = MessageBox.Show("The selected file is not a valid image file.", "Invalid image", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            _selectedFilePath = OpenFD.FileName
            Dim _FileInfo As New FileInfo(_selectedFilePath)

            'ตรวจอ่ขนาาดเเฟ้ม
            Const MaxLimit As Long = 1024 * 8
            ' MaxLimit is in kilobytes, so the cap is 8 MB; a 9,000,000-byte file is 8789.06 KB,
            ' is rejected, and is reported as 8.58 Mb.
            If _FileInfo.Length / 1024 > MaxLimit Then
                Dim DR As DialogResult = MessageBox.Show(String.Format("The File size of the image of Room Service you have selected {0} Mb. is greater than the set size {1} Mb." & "" & "Please select new image.", Format(_FileInfo.Length / (1024 * 1024), "#,##0.##"), "8"), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' ตรวดสอบขนาด Picture 
                Using im As Image = Image.FromFile(_selectedFilePath)
                    ' Either side over its limit rejects the image: 169 x 56 passes, while 170 x
                    ' 40 fails on width.
                    If im.Height > 56 Or im.Width > 169 Then
                        Dim Ar(5) As String
                        Ar(0) = "Image size must be at a balanced height and width."
                        Ar(1) = Format(im.Height, "#,##0.##")
                        Ar(2) = "The maximum height of not more than 56 pixels."
                        Ar(3) = Format(im.Width, "#,##0.##")
                        Ar(4) = "The maximum width of not more than 169 pixels."
                        Dim DR As DialogResult = MessageBox.Show(Seperate(Ar), "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    Else
                        ' The picture box gets its own Image from a second load, because the one
                        ' in the Using block is disposed when the block ends.
                        _currentPicturePath = _selectedFilePath

                        PictureBox1.Image = Image.FromFile(_selectedFilePath)

                    End If
                End Using
            End If

        End If
    End Sub


    Public Sub ShowPicture(PicName As String)

        ' An empty or blank name goes straight to the placeholder, as does a name with no matching
        ' file in the folder.
        If PicName.Trim() = "" = False Then
            If File.Exists(IO.Path.Combine(Support.ImportContext.SignPicFolder, PicName.Trim())) = True Then

                ' The stream is copied into a new Bitmap so the shown image no longer depends on
                ' it.
                _pictureStream = File.OpenRead(IO.Path.Combine(Support.ImportContext.SignPicFolder, PicName.Trim()))
                Dim TempImg As Image = New Bitmap(Image.FromStream(_pictureStream))
                PictureBox1.Image = TempImg
                _currentPicturePath = IO.Path.Combine(Support.ImportContext.SignPicFolder, PicName.Trim())
                _selectedFilePath = _currentPicturePath
            Else

                _pictureStream = File.OpenRead(IO.Path.Combine(Support.ImportContext.SignPicFolder, "emptyBusinessLogo.gif"))
                Dim TempImg As Image = New Bitmap(Image.FromStream(_pictureStream))
                PictureBox1.Image = TempImg
                ' Both paths are cleared for the placeholder, so GetPictureName then returns an
                ' empty name.
                _currentPicturePath = ""
                _selectedFilePath = ""

            End If
        Else

            _pictureStream = File.OpenRead(IO.Path.Combine(Support.ImportContext.SignPicFolder, "emptyBusinessLogo.gif"))
            Dim TempImg As Image = New Bitmap(Image.FromStream(_pictureStream))
            PictureBox1.Image = TempImg
            _currentPicturePath = ""
            _selectedFilePath = ""

        End If

        ' The shown image is a copy, so it does not need the stream, which is closed here.
        _pictureStream.Close()


    End Sub

    Private Sub OnClearPictureClick(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        ' Clearing does nothing when no picture is current; otherwise only _selectedFilePath is
        ' emptied, and _currentPicturePath keeps its value.
        If Not (_currentPicturePath = "" OrElse _currentPicturePath.Length = 0) Then

            PictureBox1.Image = Image.FromFile(IO.Path.Combine(Support.ImportContext.SignPicFolder, "images.png"))
            _selectedFilePath = ""

        End If
    End Sub

    Private Function GetPictureName() As String

        ' The name is the text after the last backslash, so "C:\Pics\logo.png" gives "logo.png";
        ' an empty path gives "".
        Dim GetArrPic As String() = Split(_selectedFilePath, "\")
        GetPictureName = GetArrPic(UBound(GetArrPic))

        Try
            'ย้ายไฟล์รูปเข้า Folder
            If File.Exists(_selectedFilePath) Then
                ' The copy is skipped when the file already lives in the folder, and also when the
                ' folder already has a file of that name, so that file is kept.
                If IO.Path.GetFullPath(IO.Path.Combine(Support.ImportContext.SignPicFolder, GetPictureName)) = IO.Path.GetFullPath(_selectedFilePath) = False Then
                    If File.Exists(IO.Path.Combine(Support.ImportContext.SignPicFolder, GetPictureName)) = False Then
                        File.Copy(_selectedFilePath, IO.Path.Combine(Support.ImportContext.SignPicFolder, GetPictureName), True)
                    End If
                End If
            End If
            ' Clearing the path makes a second call return "" until a new picture is chosen or
            ' shown.
            _selectedFilePath = Nothing

        Catch ex As Exception
            ' A failed copy is reported and no name is returned, so the setting does not point
            ' to a file that is not in the folder.
            Dim DR As DialogResult = MessageBox.Show(ex.Message)
            GetPictureName = ""
        End Try
        Return GetPictureName
    End Function

    ''' <summary>
    ''' Puts each part of a message on its own line.
    ''' </summary>
    Private Function Seperate(parts As String()) As String
        Return Join(parts, vbCrLf)
    End Function
End Class
