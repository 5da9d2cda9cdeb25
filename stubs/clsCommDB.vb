'-------------------------------------------------------------------------------
'   Stand-in for clsCommDB, the company's common DB library, which can't be had.
'   Only the members that H2507MTB calls: the message master (read from
'   clsCommDB_MSG.txt beside the exe) and the save dialog and line writer of the
'   CSV and PDF output.
'-------------------------------------------------------------------------------
Namespace clsCommDB

    Public Class clsCommDB

        Public mstrMsg_1 As String = ""

        Public mstrCSV_Write_Title As String = ""
        Public mstrCSV_Write_Path As String = ""
        Public mstrCSV_Write_Name As String = ""
        Public mstrCSV_Write_Filter As String = ""
        Public mstrCSV_Write_Filter_Chk As String = ""
        Public mstrCSV_Write_File_Name As String = ""
        Public mintCSV_Write_Status As Integer

        '-------------------------------------------------------------------------------
        '   メッセージ取得: messages intFrom to intTo must all be in the master;
        '   the first lands in mstrMsg_1
        '-------------------------------------------------------------------------------
        Public Function FncGET_MSG(ByVal intFrom As Integer, ByVal intTo As Integer) As Boolean
            Dim dicMsg As New Dictionary(Of Integer, String)
            Dim intNo As Integer

            For Each strLine As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "clsCommDB_MSG.txt"))
                If strLine.Contains(",") Then
                    dicMsg(CInt(strLine.Substring(0, strLine.IndexOf(",")))) = strLine.Substring(strLine.IndexOf(",") + 1)
                End If
            Next

            For intNo = intFrom To intTo
                If Not dicMsg.ContainsKey(intNo) Then Return False
            Next

            mstrMsg_1 = dicMsg(intFrom)
            Return True
        End Function

        '-------------------------------------------------------------------------------
        '   書出しファイル選択: 0 chosen, 1 open elsewhere, 2 folder not found, 9 cancel or error
        '-------------------------------------------------------------------------------
        Public Sub pfcCSV_Write_Main()
            mstrCSV_Write_File_Name = ""
            mintCSV_Write_Status = 9

            Try
                Using dlg As New SaveFileDialog
                    dlg.Title = mstrCSV_Write_Title
                    dlg.InitialDirectory = mstrCSV_Write_Path
                    dlg.FileName = mstrCSV_Write_Name
                    dlg.Filter = mstrCSV_Write_Filter
                    dlg.AddExtension = False
                    dlg.CheckPathExists = False
                    dlg.OverwritePrompt = False

                    If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub

                    mstrCSV_Write_File_Name = dlg.FileName
                End Using

                If Not mstrCSV_Write_File_Name.ToUpper().EndsWith(mstrCSV_Write_Filter_Chk.ToUpper()) Then
                    mstrCSV_Write_File_Name = mstrCSV_Write_File_Name & mstrCSV_Write_Filter_Chk
                End If

                If Not Directory.Exists(Path.GetDirectoryName(mstrCSV_Write_File_Name)) Then
                    mintCSV_Write_Status = 2
                    Exit Sub
                End If
                mstrCSV_Write_Path = Path.GetDirectoryName(mstrCSV_Write_File_Name)

                If File.Exists(mstrCSV_Write_File_Name) Then
                    Try
                        Using fs As New FileStream(mstrCSV_Write_File_Name, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                        End Using
                    Catch ex As IOException
                        mintCSV_Write_Status = 1
                        Exit Sub
                    End Try
                End If

                mintCSV_Write_Status = 0
            Catch ex As Exception
                mintCSV_Write_Status = 9
            End Try
        End Sub

        '-------------------------------------------------------------------------------
        '   一行書出し: blnAppend False starts a new file
        '-------------------------------------------------------------------------------
        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Try
                Using sw As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, System.Text.Encoding.GetEncoding(932))
                    sw.WriteLine(strLine)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
