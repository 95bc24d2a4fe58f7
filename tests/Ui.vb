''' <summary>
''' Runs every test on one STA thread, as the program runs on one, so that the program's default
''' form instances are the same from test to test; answers the dialogs the program opens.
''' </summary>
Module Ui
    Private ReadOnly queue As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartThread()
    Private started As Boolean

    Private Function StartThread() As Thread
        Dim t As New Thread(Sub()
                                For Each job In queue.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public ReadOnly Property Forms As soldarel.My.MyProject.MyForms
        Get
            Return soldarel.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Starts the program as it starts itself (once), in English, with only Startup and Form1
    ''' open, then runs body on the program's thread.
    ''' </summary>
    Public Sub Run(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            queue.Add(Sub()
                          Try
                              For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                  If Not TypeOf f Is soldarel.Startup AndAlso Not TypeOf f Is soldarel.Form1 Then f.Close()
                              Next
                              If Not started Then
                                  started = True
                                  Forms.Startup.Show()
                              End If
                              If Threading.Thread.CurrentThread.CurrentCulture.Name <> "en" Then
                                  Forms.Form1.EnglishToolStripMenuItem.PerformClick()
                              End If
                              Application.DoEvents()
                              body()
                          Catch ex As Exception
                              failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                          Finally
                              done.Set()
                          End Try
                      End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' Runs action and returns the texts of the message boxes it showed, each closed as it
    ''' appears; other dialogs (the print dialog) are confirmed with their accept button.
    ''' </summary>
    Public Function Messages(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                           If f.GetType().Name = "MessageBoxForm" Then
                                               texts.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                               f.Close()
                                           ElseIf f.Modal AndAlso f.AcceptButton IsNot Nothing Then
                                               f.AcceptButton.PerformClick()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' The open instance of a form of type T, Nothing when none is open.
    ''' </summary>
    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function
End Module
