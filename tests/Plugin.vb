Imports System.Reflection
Imports System_Ninja

''' <summary>Opens a plug-in through the host's loading code and drives its form on this thread.</summary>
Public Class Plugin
    Implements IDisposable

    Public ReadOnly Window As Form
    Public ReadOnly Form As Form

    Public Sub New(ByVal dll As String)
        Window = UI.LoadPlugin(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, dll))
        Window.Show()
        Form = Window.Controls.OfType(Of Form)().Single()
        Pump(Function() False, 300)
    End Sub

    ''' <summary>A control, component or field of the form, by its name in the designer.</summary>
    Public Function Item(ByVal name As String) As Object
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim prop As PropertyInfo = Form.GetType().GetProperty(name, flags)
        If prop IsNot Nothing Then Return prop.GetValue(Form)
        Return Form.GetType().GetField(name, flags).GetValue(Form)
    End Function

    ''' <summary>The host window's control of that name (progress, status).</summary>
    Public Function Host(ByVal name As String) As Control
        Return Window.Controls(name)
    End Function

    ''' <summary>Runs the message loop until done() is True or the time is up; returns done().</summary>
    Public Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If done() Then Return True
            Threading.Thread.Sleep(10)
        Loop While watch.ElapsedMilliseconds < milliseconds
        Return done()
    End Function

    ''' <summary>The text the form's ToolTip last showed (Mono keeps it in its tooltip window).</summary>
    Public Shared Function ToolTipText(ByVal tip As ToolTip) As String
        Dim window As Control = CType(GetType(ToolTip).GetField("tooltip_window", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tip), Control)
        Return window.Text
    End Function

    ''' <summary>
    ''' Answers the next modal dialogs from a timer on this thread: types fileName (when given) into
    ''' a file dialog's name box, then clicks the buttons with these texts in turn.
    ''' </summary>
    Public Shared Sub AnswerDialogs(ByVal fileName As String, ByVal ParamArray buttons As String())
        Dim pending As New Queue(Of String)(buttons)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
                    Dim found As List(Of Control) = AllControls(dialog)
                    Dim button As Button = found.OfType(Of Button).FirstOrDefault(Function(b) b.Text = pending.Peek())
                    If button Is Nothing Then Continue For
                    If fileName IsNot Nothing Then
                        found.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        fileName = Nothing
                    End If
                    pending.Dequeue()
                    If pending.Count = 0 Then timer.Dispose()
                    ' Posted, so that this tick returns before a dialog that the click opens.
                    dialog.BeginInvoke(New Action(AddressOf button.PerformClick))
                    Exit For
                Next
            End Sub
        timer.Start()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub
End Class
