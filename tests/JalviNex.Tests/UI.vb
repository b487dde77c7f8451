Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread of their own, as the program does (the default form
''' instances live on it), and answers the message boxes and dialogs they open: a message box
''' takes the next DialogResult queued in Respuestas, else its first button; an input box, a
''' folder dialog and a print dialog take the next String queued (text, folder, printer), else
''' Cancel. The text of every message box shown is kept in Mensajes.
''' </summary>
Public Module UI
    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Respuestas As New Queue(Of Object)
    Private host As Form
    Private fallo As Exception
    Private ReadOnly lista As New ManualResetEvent(False)
    Private Const Privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Private Sub Inicia()
        If host IsNot Nothing Then Return
        Dim hilo As New Thread(Sub()
                                   host = New Form()
                                   Dim h = host.Handle
                                   Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                   AddHandler timer.Tick, AddressOf Responde
                                   timer.Start()
                                   lista.Set()
                                   ' An exception that a form's event lets out would end the loop, and
                                   ' every form with it; Run throws it instead.
                                   AddHandler Application.ThreadException, Sub(s, e) If fallo Is Nothing Then fallo = e.Exception
                                   Application.Run()
                               End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.IsBackground = True
        hilo.Start()
        lista.WaitOne()
    End Sub

    ''' <summary>Runs the action on the forms' thread; its exception is thrown here.</summary>
    Public Sub Run(ByVal accion As Action)
        Inicia()
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              accion()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err Is Nothing Then err = fallo
        fallo = Nothing
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim r As T
        Run(Sub() r = f())
        Return r
    End Function

    ''' <summary>A key typed in the control, as its KeyPress handlers get it; gives the key they let
    ''' through (Chr(0) for none).</summary>
    Public Function Tecla(ByVal control As Control, ByVal caracter As Char) As Char
        Dim e As New KeyPressEventArgs(caracter)
        GetType(Control).GetMethod("OnKeyPress", Privado).Invoke(control, {e})
        Return e.KeyChar
    End Function

    ''' <summary>Runs the action and gives the texts of the message boxes it showed.</summary>
    Public Function Mensajes_de(ByVal accion As Action) As List(Of String)
        Mensajes.Clear()
        Run(accion)
        Return New List(Of String)(Mensajes)
    End Function

    Private Sub Responde(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Responde()
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        End Try
    End Sub

    Private Sub Responde()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Privado).GetValue(f)))
                If Respuestas.Count > 0 AndAlso TypeOf Respuestas.Peek() Is DialogResult Then
                    f.DialogResult = DirectCast(Respuestas.Dequeue(), DialogResult)
                Else
                    DirectCast(f.GetType().GetField("buttons", Privado).GetValue(f), Button())(0).PerformClick()
                End If
                Continue For
            End If
            Dim texto As String = If(Respuestas.Count > 0 AndAlso TypeOf Respuestas.Peek() Is String, CStr(Respuestas.Dequeue()), Nothing)
            Dim dueño = f.GetType().GetField("owner", Privado)?.GetValue(f)
            If TypeOf dueño Is FolderBrowserDialog Then
                GetType(FolderBrowserDialog).GetField("selectedPath", Privado).SetValue(dueño, texto)
            ElseIf TypeOf dueño Is PrintDialog Then
                If texto IsNot Nothing Then DirectCast(dueño, PrintDialog).PrinterSettings.PrinterName = texto
            ElseIf texto IsNot Nothing Then
                f.Controls.OfType(Of TextBox)().First().Text = texto
            End If
            f.DialogResult = If(texto Is Nothing, DialogResult.Cancel, DialogResult.OK)
        Next
    End Sub
End Module
