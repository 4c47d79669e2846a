Imports System.IO

''' <summary>
''' Photos the tests make: a JPEG with a red corner at its top left, with or without an EXIF
''' orientation (tag 0x0112) as a camera writes it.
''' </summary>
Friend Module Photos

    Function MakeJpeg(ByVal fileName As String, ByVal width As Integer, ByVal height As Integer, Optional ByVal orientation As Byte = 0) As String
        Using photo As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(photo)
                g.Clear(Color.SteelBlue)
                g.FillRectangle(Brushes.Red, 0, 0, width \ 4, height \ 4)
            End Using
            photo.Save(fileName, Imaging.ImageFormat.Jpeg)
        End Using
        If orientation <> 0 Then
            ' APP1 "Exif", a little-endian TIFF header and one IFD holding the orientation.
            Dim app1 As Byte() = {&HFF, &HE1, 0, 34, &H45, &H78, &H69, &H66, 0, 0,
                                  &H49, &H49, &H2A, 0, 8, 0, 0, 0,
                                  1, 0, &H12, &H1, 3, 0, 1, 0, 0, 0, orientation, 0, 0, 0,
                                  0, 0, 0, 0}
            Dim jpeg As Byte() = File.ReadAllBytes(fileName)
            Using output As New FileStream(fileName, FileMode.Create)
                output.Write(jpeg, 0, 2)
                output.Write(app1, 0, app1.Length)
                output.Write(jpeg, 2, jpeg.Length - 2)
            End Using
        End If
        Return fileName
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "PhotoStamperTests", Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' The test runner reads its own .config, not the program's: 003's update address is set as
    ''' PhotoStamper.exe.config has it, on this machine.
    ''' </summary>
    Sub PointUpdatesAtThisMachine()
        Dim settings As Configuration.ApplicationSettingsBase = GetType(PhotoStamper.PhotoStamper).Assembly.GetType("My.MySettings").GetProperty("Default").GetValue(Nothing)
        settings("UpdateAddress") = "http://localhost:8917/version.xml"
    End Sub

    ''' <summary>
    ''' A private member of a window, read or called as the window's own code does.
    ''' </summary>
    Function Member(ByVal target As Object, ByVal name As String, ParamArray args As Object()) As Object
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or
            Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static
        Dim field As Reflection.FieldInfo = target.GetType().GetField(name, flags)
        If field IsNot Nothing Then Return field.GetValue(target)
        Return target.GetType().GetMethods(flags).First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length).Invoke(target, args)
    End Function

End Module
