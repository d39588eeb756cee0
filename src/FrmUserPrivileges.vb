''' <summary>
''' A dialog for editing the privilege flags of the user whose ID is in the first selected cell of
''' FrmUsers.TblUserDataGridView. On load it reads seventeen flag columns from TblUser into matching
''' checkboxes. On save it writes every checkbox back as a one-letter 'T' or 'F' value. Both steps
''' share ClassCon's command, connection and reader, and both read the same grid cell, so that
''' selection must stay unchanged while the dialog is open. Escape and Cancel close it without
''' writing anything.
''' </summary>
Public Class FrmUserPrivileges
    Private Sub FrmUserPrivileges_KeyDown(ByVal sender As System.Object,
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape does the same as Cancel, so no UPDATE is issued.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub Form_Activated_Deactivate(ByVal sender As System.Object,
                    ByVal e As System.EventArgs) _
               Handles MyBase.Activated, MyBase.Deactivate
        ' Exceptions from SaveMemory are swallowed, so switching focus to or from this form never
        ' shows an error.
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                ' Checked.ToString yields "True" or "False", and its first character is stored, so
                ' checked becomes 'T' and unchecked 'F', the exact value Load tests for. The ID
                ' comes from CInt on the grid cell, so a value of 7 ends the statement with "where
                ' IDUser=7". A missing selection or a non-numeric cell throws before the query
                ' runs and is handled by the Catch below.
                .CommandText = "Update TblUser set config='" & CBconfig.Checked.ToString.Substring(0, 1) & _
                                    "',ctrl='" & (CBctrl.Checked.ToString.Substring(0, 1)) & _
                                    "',rpt='" & (CBrpt.Checked.ToString.Substring(0, 1)) & _
                                    "',sett='" & (CBsettings.Checked.ToString.Substring(0, 1)) & _
                                    "',opt='" & (CBoptions.Checked.ToString.Substring(0, 1)) & _
                                    "',tools_='" & (CBtools.Checked.ToString.Substring(0, 1)) & _
                                    "',cnx='" & (CBcnx.Checked.ToString.Substring(0, 1)) & _
                                    "',enroll_='" & (Cbenroll.Checked.ToString.Substring(0, 1)) & _
                                    "',del_='" & (CBdel.Checked.ToString.Substring(0, 1)) & _
                                    "',download_='" & (CBdownload.Checked.ToString.Substring(0, 1)) & _
                                    "',upload_='" & (CBupload.Checked.ToString.Substring(0, 1)) & _
                                    "',usb_='" & (CBusb.Checked.ToString.Substring(0, 1)) & _
                                    "',time_='" & (CBtime.Checked.ToString.Substring(0, 1)) & _
                                    "',param='" & (CBparam.Checked.ToString.Substring(0, 1)) & _
                                    "',prvadmins='" & (CBPrvAdmins.Checked.ToString.Substring(0, 1)) & _
                                    "',manualpnt='" & (CbManualPnt.Checked.ToString.Substring(0, 1)) & _
                                    "',mdb_='" & (CBmdb.Checked.ToString.Substring(0, 1)) & _
                                "' where IDUser=" & CInt(FrmUsers.TblUserDataGridView.SelectedCells(0).Value) & ""
                .ExecuteNonQuery()
            End With
            ' Success is reported once ExecuteNonQuery returns, without checking how many rows
            ' were changed.
            MessageBox.Show("Privilèges modifiés avec succès", "Gestion d'utilisateurs", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open with the edited checkboxes intact, so the user can
            ' try Save again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        Me.Close()
    End Sub


    Private Sub FrmUserPrivileges_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            With ClassCon.mycommand
                .Connection = ClassCon.sqlcon
                ' The column order here fixes the reader indices 0 to 16 used below. Adding a flag
                ' means changing this list, those indices and the UPDATE in CmdSave_Click
                ' together.
                .CommandText = "SELECT config,ctrl,rpt,sett,opt,tools_,cnx,enroll_,del_,download_,upload_,usb_,time_,param,prvadmins,manualpnt,mdb_ FROM TblUser WHERE IDUser=" & CInt(FrmUsers.TblUserDataGridView.SelectedCells(0).Value) & ""
            End With
            ClassCon.SQLread = ClassCon.mycommand.ExecuteReader
            ' If no row matches, no checkbox is set and each keeps its designer state. If several
            ' rows match, the last row read decides.
            While ClassCon.SQLread.Read
                ' Only the exact text "T" checks a box. "F", a NULL value (whose ToString is
                ' empty) or any other text leaves it unchecked.
                If ClassCon.SQLread(0).ToString = "T" Then CBconfig.Checked = True Else CBconfig.Checked = False
                If ClassCon.SQLread(1).ToString = "T" Then CBctrl.Checked = True Else CBctrl.Checked = False
                If ClassCon.SQLread(2).ToString = "T" Then CBrpt.Checked = True Else CBrpt.Checked = False
                If ClassCon.SQLread(3).ToString = "T" Then CBsettings.Checked = True Else CBsettings.Checked = False
                If ClassCon.SQLread(4).ToString = "T" Then CBoptions.Checked = True Else CBoptions.Checked = False
                If ClassCon.SQLread(5).ToString = "T" Then CBtools.Checked = True Else CBtools.Checked = False
                If ClassCon.SQLread(6).ToString = "T" Then CBcnx.Checked = True Else CBcnx.Checked = False
                If ClassCon.SQLread(7).ToString = "T" Then Cbenroll.Checked = True Else Cbenroll.Checked = False
                If ClassCon.SQLread(8).ToString = "T" Then CBdel.Checked = True Else CBdel.Checked = False
                If ClassCon.SQLread(9).ToString = "T" Then CBdownload.Checked = True Else CBdownload.Checked = False
                If ClassCon.SQLread(10).ToString = "T" Then CBupload.Checked = True Else CBupload.Checked = False
                If ClassCon.SQLread(11).ToString = "T" Then CBusb.Checked = True Else CBusb.Checked = False
                If ClassCon.SQLread(12).ToString = "T" Then CBtime.Checked = True Else CBtime.Checked = False
                If ClassCon.SQLread(13).ToString = "T" Then CBparam.Checked = True Else CBparam.Checked = False
                If ClassCon.SQLread(14).ToString = "T" Then CBPrvAdmins.Checked = True Else CBPrvAdmins.Checked = False
                If ClassCon.SQLread(15).ToString = "T" Then CbManualPnt.Checked = True Else CbManualPnt.Checked = False
                If ClassCon.SQLread(16).ToString = "T" Then CBmdb.Checked = True Else CBmdb.Checked = False
            End While
            ' The reader is shared through ClassCon, so it is closed here rather than left open
            ' for later commands on the same connection.
            ClassCon.SQLread.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            ClassCon.SQLread.Close()
            ' The dialog closes after a load error, so flags are never edited on top of a partial
            ' read.
            Me.Close()
        End Try
    End Sub
End Class
