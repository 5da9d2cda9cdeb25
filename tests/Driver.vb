Imports System.Reflection

''' <summary>
''' Drives the program as a user would: a WinForms Timer, started before the first modal loop,
''' runs one step a tick from inside whatever dialog is open, while the body runs.
''' </summary>
Friend Module Driver

    Friend Sub Run(ByVal body As Action, ByVal ParamArray steps() As Action)
        Dim intStep As Integer = 0
        Dim intIdle As Integer = 0
        Dim blnPosted As Boolean = False
        Dim errStep As Exception = Nothing
        Dim ctl As New Control
        Dim tmr As New Timer With {.Interval = 100}

        ' A step is posted, not run in the tick: Mono fires no tick while a Tick handler waits in a dialog.
        ctl.CreateControl()
        AddHandler tmr.Tick, Sub()
                                 If blnPosted Then Exit Sub
                                 If errStep Is Nothing AndAlso intStep < steps.Length Then
                                     intStep += 1
                                     blnPosted = True
                                     ctl.BeginInvoke(Sub()
                                                         blnPosted = False
                                                         Try
                                                             steps(intStep - 1)()
                                                         Catch ex As NotYet
                                                             intStep -= 1
                                                             intIdle += 1
                                                             If intIdle > 300 Then errStep = New Exception("waited in vain")
                                                         Catch ex As Exception
                                                             If errStep Is Nothing Then errStep = ex
                                                         End Try
                                                     End Sub)
                                 ElseIf errStep IsNot Nothing OrElse intIdle > 300 Then
                                     ' A failed step, or a program that did not come back: close the window in front, a tick
                                     ' each, as a window closed under a dialog leaves its message loop running.
                                     If errStep Is Nothing Then errStep = New Exception("the program did not come back after the last step")
                                     If Application.OpenForms.Count > 0 Then
                                         If TypeOf Top() Is FrmH2507MTB_Disp Then CType(Top(), FrmH2507MTB_Disp).mintOutMode = 99
                                         Top().Close()
                                     End If
                                 Else
                                     intIdle += 1
                                 End If
                             End Sub
        tmr.Start()
        Try
            body()
        Finally
            tmr.Stop()
            tmr.Dispose()
            ctl.Dispose()
        End Try
        If errStep IsNot Nothing Then Throw New Exception("step " & intStep & ": " & errStep.Message, errStep)
        Assert.That(intStep, [Is].EqualTo(steps.Length), "steps run")
    End Sub

    Private Class NotYet
        Inherits Exception
    End Class

    ''' <summary>A step that waits, a tick at a time, until cond holds.</summary>
    Friend Function Until(ByVal cond As Func(Of Boolean)) As Action
        Return Sub()
                   If Not cond() Then Throw New NotYet
               End Sub
    End Function

    ''' <summary>The window opened last, the one in front.</summary>
    Friend Function Top() As Form
        Return Application.OpenForms(Application.OpenForms.Count - 1)
    End Function

    Friend Sub Key(ByVal frm As Form, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(k)})
    End Sub

    Friend Sub KeyUp(ByVal frm As Form, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>The DataGridView that the grid hands its work on to.</summary>
    Friend Function Grid(ByVal frm As FrmH2507MTB_Disp) As DataGridView
        Return CType(frm.MrsDisp.Controls(0), DataGridView)
    End Function

    Friend Sub Mouse(ByVal dgv As DataGridView, ByVal strEvent As String, ByVal intCol As Integer, ByVal intRow As Integer)
        GetType(DataGridView).GetMethod(strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv,
            {New DataGridViewCellMouseEventArgs(intCol, intRow, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
    End Sub

    ''' <summary>Settings and data as Sub Main reads them, the output folders in a new temporary folder.</summary>
    Friend Function Init() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "H2507MTB_" & Guid.NewGuid().ToString("N"))

        Directory.CreateDirectory(strDir)
        subH2507MTB_Init()
        gstrIniCSV_WRITE_PATH = strDir
        gstrIniCSV_WRITE_PATHLast = strDir
        gstrIniPDF_PATH = strDir
        Return strDir
    End Function

    ''' <summary>A table of the data file's columns: detail rows with the given KOSU, figure j = j + 0.1234, and the total row.</summary>
    Friend Function Data(ByVal ParamArray intKosu() As Integer) As DataTable
        Dim dtb As DataTable = gdtbData.Clone
        Dim i As Integer
        Dim c As Integer

        For i = 0 To intKosu.Length
            Dim drw As DataRow = dtb.NewRow
            drw("MODE") = 1
            drw("PATH") = ""
            For c = 6 To dtb.Columns.Count - 1
                drw(c) = (c - 5) + 0.1234D
            Next
            If i < intKosu.Length Then
                drw("KEY") = "K" & (i + 1)
                drw("NAME") = "N" & (i + 1)
                drw("ORDER") = i + 1
                drw("TOTAL") = 0
                drw("KOSU") = intKosu(i)
            Else
                drw("KEY") = "9999999999999999"
                drw("NAME") = "合計"
                drw("ORDER") = 99
                drw("TOTAL") = 1
                drw("KOSU") = intKosu.Sum()
            End If
            dtb.Rows.Add(drw)
        Next
        Return dtb
    End Function

    ''' <summary>Opens FrmH2507MTB_Disp on dtb at level 1, as the analysis loop does.</summary>
    Friend Sub ShowDisp(ByVal dtb As DataTable, ByVal ParamArray steps() As Action)
        gintBunseki_Line = 1
        gintINMode = 1
        BUNSEKI(1).intMode = 1
        gdtbDisp = dtb
        Run(Sub()
                Using frm As New FrmH2507MTB_Disp
                    frm.ShowDialog()
                End Using
            End Sub, steps)
    End Sub

End Module
