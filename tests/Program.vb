<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''
'' Starts ElnoTix as its application framework does, on a pictures folder
'' made for the test, and reaches the parts of its form.
''
Public Class Program
    Implements IDisposable

    Public ReadOnly Folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    Public Form As Form

    Friend Shared ReadOnly Property Settings() As Global.ElnoTix.My.MySettings
        Get
            Return Global.ElnoTix.My.MySettings.Default
        End Get
    End Property

    '' Writes an image of the given size; the file's name picks no format.
    Public Function Image(ByVal name As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim path As String = IO.Path.Combine(Folder, name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Using bmp As New Bitmap(width, height)
            bmp.Save(path, Imaging.ImageFormat.Bmp)
        End Using
        Return path
    End Function

    '' Creates the main form through My.Application and shows it, as Application.Run does.
    Public Sub Start()
        Settings.PicturesFolder = Folder
        Settings.LastImageShown = ""
        Dim app As New Global.ElnoTix.My.MyApplication()
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Form = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app, Nothing)
        Form.Show()
        Application.DoEvents()
    End Sub

    '' Starts on two images, so that both changes of the start find one.
    Public Sub StartOnTwoImages()
        Image("a.bmp", 40, 30)
        Image("b.bmp", 50, 40)
        Start()
    End Sub

    '' A control or component of the form, by its name.
    Public Function Part(ByVal name As String) As Object
        Return Form.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form, Nothing)
    End Function

    '' Raises an event of a control or component as Windows would, e.g. Raise(timer, "OnTick").
    Public Shared Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(target, {EventArgs.Empty})
    End Sub

    '' The size of the image that was last made the wallpaper.
    Public Function Wallpaper() As Size
        Using bmp As New Bitmap(IO.Path.Combine(Folder, "www_elnotix_com.bmp"))
            Return bmp.Size
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
