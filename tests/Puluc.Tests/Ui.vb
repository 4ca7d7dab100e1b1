Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a thread of its own, where My.Forms makes a new MainFrm that loads as the program
''' starts it, and answers the dialogs that open on the way.
''' </summary>
Friend Module Ui
    Sub Run(Body As Action(Of MainFrm))
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim T As New Threading.Thread(
            Sub()
                Try
                    GameStage = "Idle"
                    CancelWasPressed = False
                    MouseIsDown = False
                    Dim Frm = Puluc.My.MyProject.Forms.MainFrm
                    Frm.Show()
                    Application.DoEvents()
                    Body(Frm)
                Catch ex As Exception
                    Failure = ExceptionDispatchInfo.Capture(ex)
                Finally
                    Puluc.My.MyProject.Forms.MainFrm.Dispose()
                End Try
            End Sub)
        T.SetApartmentState(Threading.ApartmentState.STA)
        T.Start()
        T.Join()
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>
    ''' Calls Act on the first form that Match picks while Trigger runs, a modal one included.
    ''' </summary>
    Sub OnDialog(Match As Func(Of Form, Boolean), Act As Action(Of Form), Trigger As Action)
        Dim Tick As New Timer With {.Interval = 100}
        AddHandler Tick.Tick,
            Sub()
                For Each Frm As Form In Application.OpenForms
                    If Frm.Visible AndAlso Match(Frm) Then
                        Tick.Stop()
                        Act(Frm)
                        Exit For
                    End If
                Next
            End Sub
        Tick.Start()
        Trigger()
        Tick.Dispose()
    End Sub

    Function IsMessageBox(Frm As Form) As Boolean
        Return Frm.GetType().Name.Contains("MessageBox")
    End Function

    ''' <summary>
    ''' The texts a message box holds, and a click on its button named Answer.
    ''' </summary>
    Function Answer(Frm As Form, AnswerText As String) As String
        Dim Texts = String.Join("|", Frm.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).
                                     Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(Frm))))
        For Each Btn In Frm.Controls.OfType(Of Button)()
            If Btn.Text.Replace("&", "") = AnswerText Then Btn.PerformClick() : Return Texts
        Next
        Frm.Close()
        Return Texts
    End Function

    ''' <summary>
    ''' A human's turn: the throw, then the drop of the pawn on From onto To.
    ''' </summary>
    Sub Play(Score As Integer, From As PictureBox, ToCell As PictureBox)
        ProcessThrow(Score)
        DoBoardDragDrop(ToCell, Nothing, From, ToCell)
    End Sub

    ''' <summary>
    ''' Red enters at F5, Green at E5, and Red captures it there.
    ''' </summary>
    Sub PlayToACapture(F As MainFrm)
        Play(4, F.pb_red_home1, F.pb_F5)
        Play(5, F.pb_green_home1, F.pb_E5)
        Play(1, F.pb_F5, F.pb_E5)
    End Sub

    ''' <summary>
    ''' Points Connect at a new empty database file.
    ''' </summary>
    Sub NewDb()
        Connect.Close()
        Connect.ConnectionString = "Data Source=" & IO.Path.GetTempFileName() & ";version=3;"
    End Sub

    Function Scalar(Sql As String, ParamArray Values() As Object) As Object
        Using Cmd = NewCommand(Sql, Values)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The images of the program's graphics form, as this thread's default instance holds them.
    ''' </summary>
    Function Art() As graphics
        Return Puluc.My.MyProject.Forms.graphics
    End Function

    Function LogText(Frm As MainFrm) As String
        Return String.Join(vbLf, Frm.lst_log.Items.Cast(Of String)())
    End Function
End Module
