Imports System.Reflection
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs tests the way the program runs: forms on a thread of their own, message boxes answered as
''' a user would.
''' </summary>
Module Ui
    ''' <summary>
    ''' The program's default forms (My.Forms) are kept per thread, so a new thread starts with
    ''' fresh ones.
    ''' </summary>
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("the test did not finish in 60 s")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs body, answering each message box it shows with answer; returns their texts in order.
    ''' </summary>
    Function Answering(ByVal answer As DialogResult, ByVal body As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType.Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None Then
                                           texts.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                           f.DialogResult = answer
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Function Forms() As Global.CalviVia.My.MyProject.MyForms
        Return Global.CalviVia.My.MyProject.Forms
    End Function
End Module
