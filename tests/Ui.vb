Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the program's forms as a user would: Form1 shown with its start prompts answered, events
' raised on the controls, the 4094 lines read from the serial stand-in's standard output.
Public MustInherit Class Ui
    Implements IDisposable

    Protected ReadOnly Output As New StringWriter
    Protected ReadOnly Captions As New List(Of String)
    Private ReadOnly pending As New Queue(Of String)
    ''' <summary>
    ''' Message boxes are modal, so answers come from this timer, which keeps ticking inside their
    ''' message loop.
    ''' </summary>
    Private WithEvents answering As New Timer With {.Interval = 50}

    Protected Sub New()
        Console.SetOut(Output)
        ' The relative bild and sound paths resolve against the test output folder.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        ' The Windows names that stubs/start.sh lays out, here as copies.
        For Each f As String In Directory.GetFiles("bild").Concat(Directory.GetFiles("sound"))
            ' Where '/' is the separator this adds a file literally named like bild\bild1.bmp, the
            ' name the program's backslash paths open; where '\' is the separator the name is
            ' unchanged and already exists.
            If Not File.Exists(f.Replace("/", "\")) Then File.Copy(f, f.Replace("/", "\"))
        Next
    End Sub

    ''' <summary>Answers the next message boxes in turn with the buttons named, noting their captions.</summary>
    Protected Sub Answer(ByVal ParamArray buttons() As String)
        Array.ForEach(buttons, AddressOf pending.Enqueue)
        answering.Start()
    End Sub

    Private Sub AnswerBox(ByVal sender As Object, ByVal e As EventArgs) Handles answering.Tick
        Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        ' Each tick answers at most one box and does nothing with no box open or nothing queued; a
        ' queued text with no matching button throws from First.
        If box Is Nothing OrElse pending.Count = 0 Then Return
        Captions.Add(box.Text)
        Dim text As String = pending.Dequeue()
        box.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Sub

    Protected Function Start(Optional ByVal erika As String = "No", Optional ByVal demo As String = "Yes") As Form1
        Dim f As New Form1
        ' Leftover answers are dropped so the two start prompts get erika, then demo.
        pending.Clear()
        Answer(erika, demo)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Protected Shared Sub Raise(ByVal target As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        ' Calls the control's protected On<name> method by reflection, raising the event as the
        ' control itself would; EventArgs.Empty stands in when no arguments are given.
        target.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {If(e, EventArgs.Empty)})
    End Sub

    Protected Shared Function Box(ByVal f As Form1, ByVal n As Integer) As CheckBox
        Return f.GroupBox2.Controls.OfType(Of CheckBox).First(Function(c) c.Text = n.ToString())
    End Function

    Protected Function Sent() As String()
        Return Output.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Contains(" 4094: ")).ToArray()
    End Function

    Protected Shared ReadOnly Property Dialog As Dialog1
        Get
            Return Global.WindowsApplication1.My.MyProject.Forms.Dialog1
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        answering.Dispose()
        ' Copied to a list first, as disposing a form removes it from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        ' Setting the default instances to Nothing makes the next test get new Dialog1 and Form2.
        Global.WindowsApplication1.My.MyProject.Forms.Dialog1 = Nothing
        Global.WindowsApplication1.My.MyProject.Forms.Form2 = Nothing
        For Each name As String In {"SERIAL_4021", "SERIAL_CTS", "SERIAL_DSR"}
            Environment.SetEnvironmentVariable(name, Nothing)
        Next
        Console.SetOut(New StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
    End Sub
End Class
