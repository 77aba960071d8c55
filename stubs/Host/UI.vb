' Stand-in for the host program that loads these plug-ins: it is not rebuilt here. A plain window
' holds the plug-in's Form1, a marquee progress bar and a status label, and this module carries
' only the members the plug-ins call, plus the loading code that Main and the tests share.
Imports System.Reflection

Public Module UI
    Private progress As ProgressBar
    Private status As Label

    ''' <summary>The host's string lookup; the stand-in hands the text back unchanged.</summary>
    Public Function plugin_call_string(ByVal text As String) As String
        Return text
    End Function

    Public Sub display_progress_marquee(ByVal show As Boolean)
        progress.Visible = show
    End Sub

    Public Sub copy_to_clipboard(ByVal text As String, ByVal message As String)
        Clipboard.SetText(text)
        display_tooltip_alert(message)
    End Sub

    Public Sub display_tooltip_alert(ByVal message As String)
        status.Text = message
    End Sub

    ''' <summary>
    ''' Loads the plug-in DLL at path, docks its Form1 into a new host window and returns that window.
    ''' </summary>
    Public Function LoadPlugin(ByVal path As String) As Form
        Dim window As New Form With {.Text = IO.Path.GetFileNameWithoutExtension(path), .ClientSize = New Size(700, 330)}
        progress = New ProgressBar With {.Name = "progress", .Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Bottom, .Visible = False}
        status = New Label With {.Name = "status", .Dock = DockStyle.Bottom}
        Dim pluginType As Type = Assembly.LoadFrom(path).GetTypes().First(Function(t) t.Name = "Form1")
        Dim plugin As Form = CType(Activator.CreateInstance(pluginType), Form)
        plugin.TopLevel = False
        plugin.Dock = DockStyle.Fill
        window.Controls.AddRange(New Control() {plugin, progress, status})
        plugin.Show()
        Return window
    End Function

    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.Run(LoadPlugin(args(0)))
    End Sub
End Module
