Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: lays out the wizard's files in the test folder and answers its modal forms and
''' message boxes from a timer while the code under test runs, as a user would.
''' </summary>
Public Module Wizard

    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly SettingsPath As String = Path.Combine(Folder, "Configuration", "Settings.xml")
    Public ReadOnly YprinsPath As String = Path.Combine(Folder, "yprins")

    ''' <summary>Writes Settings.xml with the given SQLType; Nothing leaves that node out.</summary>
    Public Sub WriteSettings(sqlType As String)
        Dim node As String = If(sqlType Is Nothing, "", "<SQLType>" & sqlType & "</SQLType>")
        File.WriteAllText(SettingsPath, "<Settings>" & node & "<SqlServerDataSource /><SqlServerCatalog />" &
                          "<SqlServerUserID /><SqlServerPass /></Settings>")
    End Sub

    ''' <summary>The text of a message box, or the title of another form.</summary>
    Public Function Describe(form As Form) As String
        Dim field = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, form.Text, CStr(field.GetValue(form)))
    End Function

    ''' <summary>Closes a form or message box as if its button of that result were pressed.</summary>
    Public Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(form) form.DialogResult = result
    End Function

    ''' <summary>Presses the button of that name on the form, once the timer's turn is over.</summary>
    Public Function Click(name As String) As Action(Of Form)
        Return Sub(form) form.BeginInvoke(New MethodInvoker(AddressOf DirectCast(form.Controls(name), Button).PerformClick))
    End Function

    ''' <summary>Types the values into a stand-in's text boxes, in order, and presses its OK.</summary>
    Public Function Type(ParamArray values() As String) As Action(Of Form)
        Return Sub(form)
                   For i As Integer = 0 To values.Length - 1
                       form.Controls("txt" & i).Text = values(i)
                   Next
                   form.BeginInvoke(New MethodInvoker(AddressOf DirectCast(form.AcceptButton, Button).PerformClick))
               End Sub
    End Function

    ''' <summary>The ids of the processes whose command line names the program.</summary>
    Public Function Processes(program As String) As List(Of Integer)
        Dim ids As New List(Of Integer)
        For Each p As Process In Process.GetProcesses()
            Try
                If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(program) Then ids.Add(p.Id)
            Catch ex As IOException
            End Try
        Next
        Return ids
    End Function

    ''' <summary>
    ''' Runs the action. Each form or message box that comes to the top gets the next answer; once
    ''' they run out, message boxes get OK and forms Cancel, so that the wizard ends. Returns what
    ''' was seen, in order (see Describe). The forms seen are disposed here, last first: Mono's
    ''' finalizer would otherwise lay out their owners with fonts already freed.</summary>
    Public Function Run(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim forms As New List(Of Form)
        Dim answered As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible)
                If top Is Nothing OrElse top Is answered Then Return
                answered = top
                forms.Insert(0, top)
                seen.Add(Describe(top))
                If seen.Count <= answers.Length Then
                    answers(seen.Count - 1)(top)
                Else
                    top.DialogResult = If(top.GetType().Name = "MessageBoxForm", DialogResult.OK, DialogResult.Cancel)
                End If
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
            forms.ForEach(Sub(form) form.Dispose())
        End Try
        Return seen
    End Function

End Module
