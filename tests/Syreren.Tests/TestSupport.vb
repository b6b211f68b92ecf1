Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared test steps: rows put into the data files through the program's own Database module,
''' windows shown the way the program shows them, and message boxes answered.
''' </summary>
Public Module TestSupport

    ''' <summary>
    ''' What the windows' event handlers threw: the tests go on as a user does who presses Continue
    ''' in the error dialog.
    ''' </summary>
    Public ReadOnly Errors As New List(Of Exception)
    Private continuing As Boolean

    Public Sub ContinueOnErrors()
        If continuing Then Exit Sub
        continuing = True
        AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
    End Sub

    ''' <summary>
    ''' Empties the tables, then runs the statements on the shared connection.
    ''' </summary>
    Public Sub Fresh(ByVal tables As String, ParamArray statements() As String)
        ContinueOnErrors()
        For Each t As String In tables.Split(","c)
            Database.crl("DELETE FROM " & t.Trim())
        Next
        For Each s As String In statements
            Database.crl(s)
        Next
    End Sub

    Public Function Opened(Of T As {Form, New})() As T
        ContinueOnErrors()
        Dim f As New T()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Texts of the message boxes answered while the action ran; each is answered with the given
    ''' result.
    ''' </summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        ContinueOnErrors()
        Dim seen As New List(Of String)
        Dim timer As New Windows.Forms.Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.GetType().Name.Contains("MessageBox") Then
                                           seen.Add(String.Join(" ", f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(f))))
                                           f.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Runs the action under the named culture, then puts the thread's culture back.
    ''' </summary>
    Public Sub UnderCulture(ByVal name As String, ByVal action As Action)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            action()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>
    ''' Runs the action while a timer hands each dialog of the type shown to step, once.
    ''' </summary>
    Public Sub WithDialog(Of T As Form)(ByVal stepOnIt As Action(Of T), ByVal action As Action)
        Dim timer As New Windows.Forms.Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each d In Application.OpenForms.OfType(Of T)().ToList()
                                       If d.Visible Then timer.Stop() : stepOnIt(d)
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
    End Sub

End Module
