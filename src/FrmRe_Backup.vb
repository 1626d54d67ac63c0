''' <summary>
''' Copies the database file beside the executable into a Backup folder as timestamped .bak files,
''' lists those backups on the second tab, and copies a chosen one back over the database. Backup,
''' listing and restore all depend on one naming scheme. cmdbackup_Click writes names as "yyyyMMdd
''' HHmm.bak". ShowList cuts the 13-character stamp back out of each path. MenuRestore_Click
''' rebuilds the full path from that stamp. So a change to the format must be made in all three
''' places. The list is rebuilt each time the tab named TP2 is selected.
''' </summary>
Public Class FrmRe_Backup

    Private Sub cmdbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbackup.Click
        Dim dbpath As String
        Dim bakpath As String
        Dim bakfilename As String
        Try
            '一般情况下，Enviroment.CurrentDirectory的值与Application.StartupPath的值相同
            bakpath = Application.StartupPath & "\Backup"
            If System.IO.Directory.Exists(bakpath) = False Then
                System.IO.Directory.CreateDirectory(bakpath)
            End If
            dbpath = Application.StartupPath & "\account.mdb"
            ' The stamp has minute resolution and is 13 characters long, so two backups in the
            ' same minute map to the same name; the existence check below refuses the second one
            ' instead of overwriting the first.
            bakfilename = bakpath & "\" & Format(Now, "yyyyMMdd HHmm") & ".bak"
            If System.IO.File.Exists(bakfilename) = True Then
                MsgBox("备份最低间隔时间为一分钟，请稍后再试！", MsgBoxStyle.Exclamation)
            Else
                If MsgBox("您确定要备份吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    System.IO.File.Copy(dbpath, bakfilename, True)
                    MsgBox("备份完成！", MsgBoxStyle.Information)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRestore.Click
        Dim dbpath As String
        Dim bakfile As String
        If lvw1.SelectedItems.Count > 0 Then
            Try
                ' The selected item's text is the bare stamp that ShowList extracted, so adding
                ' the folder and ".bak" gives back the file that was listed.
                bakfile = Application.StartupPath & "\Backup\" & lvw1.SelectedItems(0).Text & ".bak"
                dbpath = Application.StartupPath & "\account.mdb"
                If MsgBox("您真的要将数据文件还原到当前选择的状态吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Overwrites the live database file with the chosen backup; any failure is
                    ' caught and shown as its message.
                    System.IO.File.Copy(bakfile, dbpath, True)
                    MsgBox("还原成功！", MsgBoxStyle.Information)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Friend Sub ShowList()
        Dim bakpath As String
        Dim bakfilename() As String
        Dim bakfile As String
        Dim litem As ListViewItem
        Try
            lvw1.Items.Clear()
            bakpath = Application.StartupPath & "\Backup"
            If System.IO.Directory.Exists(bakpath) = True Then
                bakfilename = System.IO.Directory.GetFiles(bakpath)
                If bakfilename.Length > 0 Then
                    For Each bakfile In bakfilename
                        ' Keeps only paths whose last three characters are exactly "bak"; the
                        ' comparison is case-sensitive.
                        If bakfile.Substring(bakfile.Length - 3) = "bak" Then
                            litem = New ListViewItem
                            ' Skips the 4-character ".bak" and takes the 13 characters before it:
                            ' for "...\yyyyMMdd HHmm.bak", Length-17 is where the stamp begins.
                            litem.Text = bakfile.Substring(bakfile.Length - 17, 13)
                            litem.ImageIndex = 0
                            lvw1.Items.Add(litem)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TC1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC1.SelectedIndexChanged
        If TC1.SelectedTab.Name = "TP2" Then Call ShowList()
    End Sub
End Class
