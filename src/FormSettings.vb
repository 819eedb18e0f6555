Imports Microsoft.Win32

''' <summary>
''' Allows you to easily save and retrieve the Size and Location of a specified Form.
''' </summary>
Public Class FormSettings
    Private _RegPath As String
    Private _FormName As String
    Private Key As RegistryKey

    ''' <summary>
    ''' Get the Registry Path for the Form Settings.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RegistryPath() As String
        Get
            Return _RegPath
        End Get
    End Property

    ''' <summary>
    ''' Get the Name of the Form.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property FormName() As String
        Get
            Return _FormName
        End Get
    End Property

    ''' <summary>
    ''' New Instance of FormSettings.
    ''' </summary>
    ''' <param name="registryPath">Specify a Registry Path to store your form settings, such as "Software\MyCompany\MyProduct\".</param>
    ''' <param name="formName">Specify the Form Name you are storing your settings for.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal registryPath As String, ByVal formName As String)
        _RegPath = registryPath
        _FormName = formName
        Key = Registry.CurrentUser.CreateSubKey(registryPath & Me.FormName)
    End Sub

    ''' <summary>
    ''' Save the current form settings.
    ''' </summary>
    ''' <param name="form">Specify the Form you are saving the settings for.</param>
    ''' <remarks></remarks>
    Public Sub SaveSettings(ByVal form As Form)
        Try
            Dim count As Decimal = CDec(Key.GetValue("Count", 0))
            Dim newCount As Decimal = count + 1
            ' A minimized form keeps its place in RestoreBounds.
            Dim bounds As Rectangle = form.Bounds
            If form.WindowState = FormWindowState.Minimized Then bounds = form.RestoreBounds
            Key.SetValue("Height", bounds.Height)
            Key.SetValue("Width", bounds.Width)
            Key.SetValue("Left", bounds.Left)
            Key.SetValue("Top", bounds.Top)
            Key.SetValue("Count", newCount)
        Catch ex As Exception
        End Try
        End Sub

        ''' <summary>
        ''' Apply the setting for the given Form.
        ''' </summary>
        ''' <param name="form">Specify the Form you are applying settings to.</param>
        ''' <remarks></remarks>
        Public Sub ApplySettings(ByVal form As Form)
            form.Height = CInt(Key.GetValue("Height", form.Height))
            form.Width = CInt(Key.GetValue("Width", form.Width))
            form.Left = CInt(Key.GetValue("Left", form.Left))
            form.Top = CInt(Key.GetValue("Top", form.Top))
        End Sub
    End Class
