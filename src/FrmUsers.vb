Imports System.Data.OleDb

Public Class FrmUsers

    Private Sub FrmUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Users(-1)
    End Sub

    ' Column 0 of the grid is IDUser: FrmUserPrivileges reads it through SelectedCells(0).
    Private Sub Load_Users(ByVal IDSelect As Integer)
        Try
            TblUserDataGridView.Rows.Clear()
            With mycommand
                .Connection = sqlcon
                .CommandText = "select IDUser,User_Login,Ty_pe from TblUser order by IDUser"
                .Parameters.Clear()
            End With
            SQLread = mycommand.ExecuteReader
            While SQLread.Read
                TblUserDataGridView.Rows.Add(CInt(SQLread(0)), SQLread(1).ToString, SQLread(2).ToString)
            End While
            SQLread.Close()
            For Each row As DataGridViewRow In TblUserDataGridView.Rows
                If CInt(row.Cells(0).Value) = IDSelect Then
                    TblUserDataGridView.CurrentCell = row.Cells(1)
                    row.Selected = True
                End If
            Next
            Show_Selected()
        Catch ex As Exception
            If SQLread IsNot Nothing Then SQLread.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Function Selected_ID() As Integer
        If TblUserDataGridView.SelectedCells.Count = 0 Then Return -1
        Return CInt(TblUserDataGridView.SelectedCells(0).Value)
    End Function

    Private Sub Show_Selected()
        TxtPassword.Clear()
        If TblUserDataGridView.SelectedRows.Count = 0 Then
            TxtLogin.Clear()
            CmbType.SelectedIndex = -1
        Else
            TxtLogin.Text = Convert.ToString(TblUserDataGridView.SelectedRows(0).Cells(1).Value)
            CmbType.Text = Convert.ToString(TblUserDataGridView.SelectedRows(0).Cells(2).Value)
        End If
    End Sub

    Private Sub TblUserDataGridView_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TblUserDataGridView.SelectionChanged
        Show_Selected()
    End Sub

    ' Empty logins and a login already held by another user (IDExcept) are refused.
    Private Function Check_Login(ByVal IDExcept As Integer) As Boolean
        If Trim(TxtLogin.Text) = vbNullString Then
            MsgBox("Ajouter le nom d'utilisateur", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
            TxtLogin.Focus()
            Return False
        End If
        If CmbType.Text <> "Administrateur" And CmbType.Text <> "Utilisateur" Then
            MsgBox("Choisir le type d'utilisateur", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
            CmbType.Focus()
            Return False
        End If
        Dim intCount As Integer = 0
        With mycommand
            .Connection = sqlcon
            .CommandText = "select count(IDUser) from TblUser where User_Login=? and IDUser<>?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@User_Login", Trim(TxtLogin.Text))
            .Parameters.AddWithValue("@IDUser", IDExcept)
        End With
        SQLread = mycommand.ExecuteReader
        mycommand.Parameters.Clear()
        While SQLread.Read
            intCount = CInt(SQLread(0))
        End While
        SQLread.Close()
        If intCount > 0 Then
            MsgBox("Ce nom d'utilisateur existe déjà", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
            TxtLogin.Focus()
            Return False
        End If
        Return True
    End Function

    ' A new user gets no right ('F'); the rights are then given with "Privilèges".
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            If Check_Login(-1) = False Then Exit Sub
            If TxtPassword.Text = vbNullString Then
                MsgBox("Ajouter le mot de passe", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
                TxtPassword.Focus()
                Exit Sub
            End If
            With mycommand
                .Connection = sqlcon
                .CommandText = "Insert into TblUser(User_Login,Pass,Ty_pe,config,ctrl,rpt,sett,opt,tools_,cnx,enroll_,del_,download_,upload_,usb_,time_,param,prvadmins,manualpnt,mdb_) values(?,?,?,'F','F','F','F','F','F','F','F','F','F','F','F','F','F','F','F','F')"
                .Parameters.Clear()
                .Parameters.AddWithValue("@User_Login", Trim(TxtLogin.Text))
                .Parameters.AddWithValue("@Pass", TxtPassword.Text)
                .Parameters.AddWithValue("@Ty_pe", CmbType.Text)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Dim IDNew As Integer = -1
            With mycommand
                .Connection = sqlcon
                .CommandText = "select IDUser from TblUser where User_Login=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@User_Login", Trim(TxtLogin.Text))
            End With
            SQLread = mycommand.ExecuteReader
            mycommand.Parameters.Clear()
            While SQLread.Read
                IDNew = CInt(SQLread(0))
            End While
            SQLread.Close()
            MsgBox("Utilisateur ajouté avec succès", MsgBoxStyle.Information, "Gestion d'utilisateurs")
            Load_Users(IDNew)
        Catch ex As Exception
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ' The password changes only when a new one is typed.
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim IUser As Integer = Selected_ID()
            If IUser = -1 Then
                MsgBox("Choisir un utilisateur", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
                Exit Sub
            End If
            If Check_Login(IUser) = False Then Exit Sub
            With mycommand
                .Connection = sqlcon
                .Parameters.Clear()
                .Parameters.AddWithValue("@User_Login", Trim(TxtLogin.Text))
                .Parameters.AddWithValue("@Ty_pe", CmbType.Text)
                If TxtPassword.Text = vbNullString Then
                    .CommandText = "update TblUser set User_Login=?,Ty_pe=? where IDUser=?"
                Else
                    .CommandText = "update TblUser set User_Login=?,Ty_pe=?,Pass=? where IDUser=?"
                    .Parameters.AddWithValue("@Pass", TxtPassword.Text)
                End If
                .Parameters.AddWithValue("@IDUser", IUser)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            If IUser = CInt(Val(My.Forms.MainMenu.LblUsername.Tag)) Then My.Forms.MainMenu.LblUsername.Text = Trim(TxtLogin.Text)
            MsgBox("Utilisateur modifié avec succès", MsgBoxStyle.Information, "Gestion d'utilisateurs")
            Load_Users(IUser)
        Catch ex As Exception
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            Dim IUser As Integer = Selected_ID()
            If IUser = -1 Then
                MsgBox("Choisir un utilisateur", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
                Exit Sub
            End If
            If IUser = CInt(Val(My.Forms.MainMenu.LblUsername.Tag)) Then
                MsgBox("Impossible de supprimer l'utilisateur connecté", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
                Exit Sub
            End If
            If MsgBox("Êtes-vous sûr de vouloir supprimer l'utilisateur " & TblUserDataGridView.SelectedRows(0).Cells(1).Value.ToString & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Gestion d'utilisateurs") = MsgBoxResult.No Then Exit Sub
            With mycommand
                .Connection = sqlcon
                .CommandText = "delete from TblUser where IDUser=?"
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDUser", IUser)
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With
            Load_Users(-1)
        Catch ex As Exception
            mycommand.Parameters.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub

    ' Rights only restrict the "Utilisateur" role (MainMenu.Privileges).
    Private Sub BtnPrivileges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrivileges.Click
        If Selected_ID() = -1 Then
            MsgBox("Choisir un utilisateur", MsgBoxStyle.Critical, "Gestion d'utilisateurs")
            Exit Sub
        End If
        If TblUserDataGridView.SelectedRows(0).Cells(2).Value.ToString = "Administrateur" Then
            MsgBox("L'administrateur a tous les privilèges", MsgBoxStyle.Information, "Gestion d'utilisateurs")
            Exit Sub
        End If
        FrmUserPrivileges.ShowDialog()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Deactivate
        Try
            Reduce_RAM_Memory.SaveMemory()
        Catch ex As Exception

        End Try
    End Sub

End Class
