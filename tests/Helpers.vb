Imports System.Reflection

''' <summary>
''' What the tests share: the main form shown for each test and closed after it, the test
''' databases in ../shared/testdata, raising a control's protected event, and answering modal
''' forms from a WinForms timer that ticks inside their modal loop.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Public Sub New()
        frmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each myForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
            myForm.Close()
        Next
    End Sub

    Protected Shared Function TestData(ByVal strName As String) As String
        Return IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../shared/testdata", strName))
    End Function

    Protected Shared Sub Raise(ByVal myControl As Control, ByVal strEvent As String, ByVal myArgs As EventArgs)
        myControl.GetType().GetMethod("On" & strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(myControl, {myArgs})
    End Sub

    ''' <summary>
    ''' Hands each form that opens from now on, in turn, to the next answer; returns the list of
    ''' forms answered so far.
    ''' </summary>
    Protected Shared Function Answer(ByVal ParamArray answers() As Action(Of Form)) As List(Of Form)
        Dim myAnswered As New List(Of Form)
        Dim myOpen As Form() = Application.OpenForms.Cast(Of Form).ToArray()
        Dim myLast As Form = Nothing
        Dim myTimer As New Timer With {.Interval = 100}

        AddHandler myTimer.Tick,
            Sub()
                If myLast IsNot Nothing AndAlso Not myLast.Visible Then myLast = Nothing
                Dim myForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(
                    Function(f) f.Visible And Not myOpen.Contains(f) And f IsNot myLast)
                If myForm Is Nothing Then Exit Sub
                myLast = myForm
                myAnswered.Add(myForm)
                If myAnswered.Count = answers.Length Then myTimer.Stop()
                answers(myAnswered.Count - 1)(myForm)
            End Sub
        myTimer.Start()
        Return myAnswered
    End Function

    Protected Shared ReadOnly Close As Action(Of Form) = Sub(f) f.Close()

End Class
