Imports System.Reflection

''' <summary>
''' Shows the example's form, reaches its private controls by name and answers its modal boxes,
''' so that each test runs the form's own handlers against the stand-in's simulated sensors.
''' </summary>
Friend Module Ui
    ''' <summary>
    ''' Serial:address:model:peak dBm; the stand-in reads it once, at its first call. Addresses
    ''' differ from indexes so that a mix-up of the two shows. Row 0: LB480A at -10 dBm, the
    ''' measuring sensor; row 1: LB479A at 0 dBm, the sensor whose settings tests change.
    ''' </summary>
    Public Const SENSORS As String = "123456:5:4:-10,654321:7:3:0"
    ''' <summary>How the next modal box is closed, or what is done with a dialog instead.</summary>
    Public Reply As DialogResult
    Public OnDialog As Action(Of Form)
    ''' <summary>Captions of the modal boxes met since Open.</summary>
    Public Seen As New List(Of String)
    Private tmr As Timer

    Sub New()
        Environment.SetEnvironmentVariable("LB_SENSORS", SENSORS)
    End Sub

    ''' <summary>Shows a new form on the given tab; a timer closes the modal boxes it opens.</summary>
    Function Open(tabName As String) As RgrTest_Tabbed
        Dim f As New RgrTest_Tabbed
        f.Show()
        Reply = DialogResult.OK
        OnDialog = Nothing
        Seen.Clear()
        If tmr IsNot Nothing Then tmr.Dispose()
        tmr = New Timer With {.Interval = 20}
        AddHandler tmr.Tick, AddressOf CloseModal
        tmr.Start()
        Tab(f, tabName)
        Return f
    End Function

    Private Sub CloseModal(sender As Object, e As EventArgs)
        For Each d As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If d.Modal AndAlso d.DialogResult = DialogResult.None Then
                Seen.Add(d.Text)
                If OnDialog Is Nothing Then d.DialogResult = Reply Else OnDialog(d)
            End If
        Next
    End Sub

    Sub Tab(f As Control, tabName As String)
        CType(C(f, "tabMain"), TabControl).SelectedTab = C(f, tabName)
    End Sub

    Function C(f As Control, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    Function Txt(f As Control, name As String) As String
        Return C(f, name).Text
    End Function

    Sub Click(f As Control, name As String)
        CType(C(f, name), Button).PerformClick()
    End Sub

    ''' <summary>Sets an input: up-down value, combo index, check box, date or text.</summary>
    Sub Put(f As Control, name As String, v As Object)
        Dim ctl As Control = C(f, name)
        If TypeOf ctl Is NumericUpDown Then
            CType(ctl, NumericUpDown).Value = CDec(v)
        ElseIf TypeOf ctl Is ComboBox Then
            CType(ctl, ComboBox).SelectedIndex = v
        ElseIf TypeOf ctl Is CheckBox Then
            CType(ctl, CheckBox).Checked = v
        ElseIf TypeOf ctl Is DateTimePicker Then
            CType(ctl, DateTimePicker).Value = v
        Else
            ctl.Text = v
        End If
    End Sub

    ''' <summary>Sets the input, clicks the set button, clicks the get button.</summary>
    Sub SetGet(f As Control, input As String, v As Object, setBtn As String, getBtn As String)
        Put(f, input, v)
        Click(f, setBtn)
        Click(f, getBtn)
    End Sub

    Function Items(f As Control, name As String) As String()
        Return CType(C(f, name), ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray()
    End Function

    ''' <summary>Refreshes the sensor list and clicks its row (from 0), as a user picks a sensor.</summary>
    Sub Pick(f As Control, row As Integer)
        Click(f, "btnLB_SensorList")
        Dim l As ListBox = C(f, "lstLB_SensorList")
        l.SelectedIndex = row
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {EventArgs.Empty})
    End Sub

    ''' <summary>Picks the sensor and initializes it by address; leaves the measurement tab shown.</summary>
    Sub Init(f As Control, row As Integer)
        Pick(f, row)
        Tab(f, "tabInitCW")
        Click(f, "btnLB_InitializeSensor_Addr")
    End Sub

    ''' <summary>Lets timers and messages run until done() or ms pass; returns done().</summary>
    Function WaitFor(done As Func(Of Boolean), ms As Integer) As Boolean
        Dim deadline = Now.AddMilliseconds(ms)
        Do Until done() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ''' <summary>Takes one CW reading (measurement tab) and returns the label's text.</summary>
    Function CW(f As Control) As String
        Tab(f, "tabInitCW")
        Click(f, "btnLB_MeasureCW")
        Return Txt(f, "lblLB_MeasureCW")
    End Function
End Module
