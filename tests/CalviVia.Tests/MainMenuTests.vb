Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

''' <summary>
''' Main's menus and the browser form they open.
''' </summary>
Public Class MainMenuTests
    <Fact>
    Sub DisenadorAndConfigurarOpenTheirFormsInsideMain()
        Run(Sub()
                NewProgramFolder()
                Forms.Main.Show()
                ' Salir closes any designer that is already open, so the form checked below is the
                ' one the menu opened.
                Forms.etiquet.ToolStripButton14.PerformClick()
                Forms.Main.mnuetiquetas.PerformClick()
                Forms.Main.ConfigurarParametrosToolStripMenuItem.PerformClick()
                For Each f As Form In {Forms.etiquet, Forms.setup}
                    Assert.True(f.Visible, f.Name)
                    Assert.Same(Forms.Main, f.MdiParent)
                Next
            End Sub)
    End Sub

    <Fact>
    Sub SalirDelProgramaAsksBeforeEnding()
        Run(Sub()
                NewProgramFolder()
                Forms.Main.Show()
                ' Answering No keeps the program running. The single message asserted is the
                ' confirmation question.
                Assert.Equal({"¿Desea Salir del Programa?"}, Answering(DialogResult.No, AddressOf Forms.Main.SalirDelProgramaToolStripMenuItem.PerformClick))
                Assert.True(Forms.Main.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub LoNuevoDelProductoShowsTheBrowserInsideMain()
        Run(Sub()
                NewProgramFolder()
                Forms.Main.Show()
                Forms.Main.LoNuevoDelProductoToolStripMenuItem.PerformClick()
                Pump()
                Assert.True(Forms.BrowserForm.Visible)
                Assert.Same(Forms.Main, Forms.BrowserForm.MdiParent)
                Assert.Equal("http:\\www.etiquetas.example", Forms.BrowserForm.AddressComboBox.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Stands in for the browser engine, which Mono has none of here: records every call made to
    ''' it and answers with a default.
    ''' </summary>
    Private Class Engine
        Inherits RealProxy
        ''' <summary>
        ''' Shared with the test, which reads from it the calls made to the engine.
        ''' </summary>
        Private ReadOnly calls As List(Of String)

        Sub New(ByVal type As Type, ByVal calls As List(Of String))
            MyBase.New(type)
            Me.calls = calls
        End Sub

        ''' <summary>
        ''' Records each call as "Name(arg,...)". For an interface return type it answers with a
        ''' further proxy that adds to the same list, so chained calls are recorded too. For a value
        ''' type it answers with the type's default, such as 0 or False. For Void and reference
        ''' types it answers with Nothing.
        ''' </summary>
        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim c = CType(msg, IMethodCallMessage)
            Dim returns = CType(c.MethodBase, MethodInfo).ReturnType
            calls.Add(c.MethodName & "(" & String.Join(",", c.InArgs) & ")")
            Dim value As Object = Nothing
            If returns.IsInterface Then
                value = New Engine(returns, calls).GetTransparentProxy
            ElseIf returns.IsValueType AndAlso returns IsNot GetType(Void) Then
                value = Activator.CreateInstance(returns)
            End If
            ' A ReturnMessage with no out arguments, which is enough for the calls the browser
            ' control makes.
            Return New ReturnMessage(value, Nothing, 0, Nothing, c)
        End Function
    End Class

    <Fact>
    Sub BrowserIrAndEnterHandTheTypedAddressToTheBrowser()
        Run(Sub()
                Dim b = Forms.BrowserForm
                b.Show()
                ' WebBrowserBase keeps its engine in the private field webHost. A proxy of that
                ' field's type put there receives every call the control makes.
                Dim host = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
                Dim calls As New List(Of String)
                host.SetValue(b.wbro1, New Engine(host.FieldType, calls).GetTransparentProxy)
                ' The private KeyPress handler is invoked with Chr(13), the Enter key.
                Dim enter = Sub() GetType(BrowserForm).GetMethod("AddressComboBox_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {b.AddressComboBox, New KeyPressEventArgs(Chr(13))})
                ' An empty address is tried through both the Ir button and Enter, and the
                ' assertion below shows that neither produced a Go call.
                b.AddressComboBox.Text = ""
                b.ToolStripButton1.PerformClick()
                enter()
                b.AddressComboBox.Text = "http://localhost/uno"
                b.ToolStripButton1.PerformClick()
                b.AddressComboBox.Text = "http://localhost/dos"
                enter()
                ' Only Go calls are kept. Other calls the control makes on its own also reach the
                ' proxy.
                Assert.Equal({"Go(http://localhost/uno)", "Go(http://localhost/dos)"}, calls.Where(Function(c) c.StartsWith("Go(")))
                b.SalirToolStripMenuItem.PerformClick()
                Assert.True(b.IsDisposed)
            End Sub)
    End Sub
End Class
