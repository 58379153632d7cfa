Imports System.Reflection
Imports System.Threading
Imports App = PQ_VOB_OnlineAbfrage.My.MyProject

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's steps on one UI thread, as the program runs its windows, and answers the modal
''' windows that they open in turn: a DialogResult for a message box or window, a path for a file
''' dialog. Messages holds the text of each message box (the title of any other window) answered.
''' </summary>
Module Ui
    Public Messages As New List(Of String)
    Private host As Control
    Private answers As New Queue(Of Object)

    Public ReadOnly Property Form1 As PQ_VOB_OnlineAbfrage.Form1
        Get
            Return App.Forms.Form1
        End Get
    End Property

    Public ReadOnly Property Einstellungen As PQ_VOB_OnlineAbfrage.Form_Einstellungen
        Get
            Return App.Forms.Form_Einstellungen
        End Get
    End Property

    Public ReadOnly Property Settings As PQ_VOB_OnlineAbfrage.My.MySettings
        Get
            Return PQ_VOB_OnlineAbfrage.My.MySettings.Default
        End Get
    End Property

    Sub Run(ByVal steps As Action, ByVal ParamArray replies() As Object)
        If host Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    host = New Control
                                    host.CreateControl()
                                    Dim timer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                    AddHandler timer.Tick, AddressOf Reply
                                    ready.Set()
                                    Do ' Datei > Beenden ends a message loop
                                        Application.Run()
                                    Loop
                                End Sub)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            ready.WaitOne()
        End If
        Messages.Clear()
        answers = New Queue(Of Object)(replies)
        Dim fehler As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            steps()
                        Catch ex As Exception
                            fehler = ex
                        End Try
                    End Sub)
        If fehler IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(fehler).Throw()
    End Sub

    Private Sub Reply(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "DialogForm" Then
                Dim alle As New List(Of Control)
                Dim offen As New Queue(Of Control)({f})
                While offen.Count > 0
                    For Each c As Control In offen.Dequeue.Controls
                        alle.Add(c)
                        offen.Enqueue(c)
                    Next
                End While
                alle.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType Is GetType(ComboBox)).Text = CStr(answers.Dequeue)
                alle.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            ElseIf f.Modal Then
                Dim text As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                f.DialogResult = If(answers.Count > 0, CType(answers.Dequeue, DialogResult), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>The main window as the program starts it, after the settings were saved.</summary>
    Sub Start()
        Settings.Save()
        App.Forms.Form1 = Nothing
        App.Forms.Form_Einstellungen = Nothing
        Form1.Show()
    End Sub
End Module
