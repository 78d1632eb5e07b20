Imports System.Reflection
Imports Football_Scoreboard_Pro

''' <summary>
''' Starts the program behind its licence check, as frmController_Load does after the check, and
''' drives it through its own handlers, buttons and dialogs.
''' </summary>
Friend Module Harness

    Private m_Started As Boolean

    Friend ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The controller's Load (licence check) and Shown (splash) handlers are taken off, and the
    ''' rest of Load is done here: stretching, ScoreboardLoad, window state, the display shown.
    ''' </summary>
    Friend Sub StartBehindCheck()
        If m_Started Then Exit Sub
        m_Started = True
        Dim c As frmController = Forms.frmController
        RemoveHandlerOf(c, "Load", "frmController_Load")
        RemoveHandlerOf(c, "Shown", "frmController_Shown")
        SetField(c, "m_oStretch", New MD.Common.Stretch(c))
        c.GetType().GetField("m_oStretch", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c).RecordProps()
        Forms.frmScoreboard.ScoreboardLoad()
        SetField(c, "m_oWindowState", New MD.Common.WindowState(TestRegistryName, "Control", c))
        SetField(c, "tasTitle", New MD.Common.TextAutoSize(False, c.lblTitle))
        SetField(c, "tasTeamNames", New MD.Common.TextAutoSize(False, c.lblTeamNameHome, c.lblTeamNameVisitor))
        SetField(c, "tasPlayClock", New MD.Common.TextAutoSize(False, c.lblPlayClock))
        SetField(c, "tasBottomRow", New MD.Common.TextAutoSize(False, c.lblTolHome, c.lblDown, c.lblToGo, c.lblBallOn, c.lblPeriod, c.lblTolVisitor))
        Defaults.Copy(SBOptions)
        Forms.frmScoreboard.Show()
        c.Show()
        Pump(200)
    End Sub

    ''' <summary>The options as ScoreboardLoad left them, before any test changed one.</summary>
    Friend ReadOnly Defaults As New GALRARIX.Options.OptionStore

    ''' <summary>
    ''' Starts behind the check if not yet done, then puts back the default options and a new game
    ''' with every clock stopped.
    ''' </summary>
    Friend Sub ResetAll()
        StartBehindCheck()
        SBOptions.Copy(Defaults)
        Dim sb As frmScoreboard = Forms.frmScoreboard
        sb.hPeriodTime.Running = False
        sb.hShotClockTime.Running = False
        sb.ApplyOptions()
        CallPrivate(sb, "NewGame")
    End Sub

    Friend Const TestRegistryName As String = "Tests - Football Scoreboard Pro"

    Friend Sub RemoveHandlerOf(ByVal Target As Object, ByVal EventName As String, ByVal MethodName As String)
        Dim ev As EventInfo = Target.GetType().GetEvent(EventName)
        Dim d As [Delegate] = [Delegate].CreateDelegate(ev.EventHandlerType, Target, MethodName)
        ev.RemoveEventHandler(Target, d)
    End Sub

    Friend Sub SetField(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
        Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).SetValue(Target, Value)
    End Sub

    Friend Function GetField(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(Target)
    End Function

    Friend Function CallPrivate(ByVal Target As Object, ByVal Name As String, ParamArray Args() As Object) As Object
        Return Target.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(Target, Args)
    End Function

    ''' <summary>Presses a key on a window, as its KeyDown handler receives it.</summary>
    Friend Sub Press(ByVal Key As Keys, Optional ByVal Window As Form = Nothing)
        If Window Is Nothing Then Window = Forms.frmController
        CallPrivate(Window, "OnKeyDown", New KeyEventArgs(Key))
        CallPrivate(Window, "OnKeyUp", New KeyEventArgs(Key))
    End Sub

    ''' <summary>Clicks a control the way the mouse does, enabled or not as it stands.</summary>
    Friend Sub Click(ByVal Target As Control)
        If Not Target.Enabled Then Exit Sub
        CallPrivate(Target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Types into an LED: it takes focus, then gets the keys.</summary>
    Friend Sub TypeInto(ByVal Led As Control, ParamArray Keys() As Keys)
        For Each k As Keys In Keys
            CallPrivate(Led, "OnKeyDown", New KeyEventArgs(k))
        Next
    End Sub

    Friend Sub Pump(ByVal Milliseconds As Integer)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While sw.ElapsedMilliseconds < Milliseconds
    End Sub

    ''' <summary>
    ''' Runs an action that opens a modal dialog, and presses the dialog's button whose text is
    ''' Answer once the dialog shows. Returns the texts of the dialog's labels.
    ''' </summary>
    Friend Function AnswerDialog(ByVal Answer As String, ByVal Action As Action, Optional ByVal Before As Action(Of Form) = Nothing) As String
        Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim seen As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If Not known.Contains(f) AndAlso f.Visible Then
                                       t.Stop()
                                       seen = String.Join("|", AllControls(f).Select(Function(x) x.Text))
                                       If Before IsNot Nothing Then Before(f)
                                       Dim b As Control = AllControls(f).FirstOrDefault(Function(x) TypeOf x Is ButtonBase AndAlso x.Text.Replace("&", "") = Answer)
                                       If b IsNot Nothing Then CallPrivate(b, "OnClick", EventArgs.Empty) Else f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Action()
        t.Stop()
        t.Dispose()
        Return seen
    End Function

    Friend Function AllControls(ByVal Parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In Parent.Controls
            all.Add(c)
            all.AddRange(AllControls(c))
        Next
        Return all
    End Function

End Module
