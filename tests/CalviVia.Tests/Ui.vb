Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports CalviVia.MasterMod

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
                                          Finally
                                              ' Under Mono, forms left to the finalizer fail there when the run ends.
                                              For Each f In Application.OpenForms.Cast(Of Form).ToArray
                                                  f.Dispose()
                                              Next
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("the test did not finish in 60 s")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs body, answering each message box it shows with answer and closing each print preview
    ''' once its pages are drawn, copies of which go into pages. Returns the messages in order.
    ''' </summary>
    Function Answering(ByVal answer As DialogResult, ByVal body As Action, Optional ByVal pages As List(Of Bitmap) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None)
                                   Dim preview = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault
                                   If box IsNot Nothing Then
                                       texts.Add(box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                                       box.DialogResult = answer
                                   ElseIf preview IsNot Nothing Then
                                       Dim infos As PreviewPageInfo() = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(preview.PrintPreviewControl)
                                       If infos Is Nothing Then Return
                                       pages.AddRange(From p In infos Select New Bitmap(p.Image))
                                       preview.Close()
                                   End If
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

    ''' <summary>
    ''' Points the program at a new folder holding Path\Data, with the default settings, as the
    ''' splash leaves them.
    ''' </summary>
    Sub NewProgramFolder()
        RGlobaL = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "\"
        RLocaL = RGlobaL
        IO.Directory.CreateDirectory(RGlobaL & "Path\Data")
        CONF_LOCAL_Def()
    End Sub

    ''' <summary>
    ''' Opens the label designer on a new program folder; with a format, that format is chosen and
    ''' saved as the template.
    ''' </summary>
    Function Designer(Optional ByVal format As String = Nothing) As etiquet
        NewProgramFolder()
        Dim f = Forms.etiquet
        f.Show()
        Pump()
        If format IsNot Nothing Then
            f.TabControl1.SelectedTab = f.TabPage2
            f.cmbcombo.Text = format
            Assert.Equal({"¡Configuración Almacenada Satisfactoriamente!"}, Answering(DialogResult.OK, AddressOf f.cmdsalvar.PerformClick))
            f.TabControl1.SelectedTab = f.TabPage1
        End If
        Return f
    End Function

    ''' <summary>
    ''' The text of a label list file, from rows written as the tests write grid rows: cells
    ''' between "|".
    ''' </summary>
    Function ListFile(ByVal ParamArray rows() As String) As String
        Return String.Join(vbCrLf, rows).Replace("|", vbTab)
    End Function

    ''' <summary>
    ''' Types a product into the designer's fields and adds it to the list.
    ''' </summary>
    Sub Add(ByVal f As etiquet, ByVal code As String, ByVal price As String, ByVal quantity As String, Optional ByVal tax As String = "IVA1")
        f.txtcode.Text = code
        f.txtdescribe.Text = "Producto " & code
        f.txtprecio.Text = price
        f.txtcant.Text = quantity
        f.cmbiva.Text = tax
        f.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' The pages that Vista Previa shows.
    ''' </summary>
    Function Preview(ByVal f As etiquet) As List(Of Bitmap)
        Dim pages As New List(Of Bitmap)
        Assert.Empty(Answering(DialogResult.OK, AddressOf f.ToolStripButton7.PerformClick, pages))
        Return pages
    End Function
End Module
