' Offers to create a desktop shortcut to the application's executable, named after the assembly
' and, when the admin form's check box is ticked, followed by " - " and the company name from
' ClassCon. CheckShortcut sets the module-level StrShortCut that CreateShortcut reads, so it must
' run first.
Imports System.IO

Module DesktopShortcut
    ' créer un raccourci sur le bureau Shortcut
    Dim StrShortCut As String = Nothing
    Public Sub CheckShortcut()
        ' Company_Name needs ClassCon.sqlcon open; an assembly App with company X gives App -
        ' X.lnk.
        If FrmAdmin.AddCompanyNameCheckBox.Checked = True Then
            ClassCon.str_cod_company = MainMenu.LblCompany.Tag
            ClassCon.Company_Name()
            StrShortCut = My.Application.Info.AssemblyName & " - " & ClassCon.str_company
        Else
            StrShortCut = My.Application.Info.AssemblyName
        End If
        If File.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & StrShortCut & ".lnk") = False Then
            If MessageBox.Show("Continuer la création de raccourci  " & StrShortCut & " ?", "Raccourci bureau", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                CreateShortcut()
            Else
            End If
        Else
            MessageBox.Show("Le raccourci " & StrShortCut & " existe déjà", "Raccourci pas créé", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Public Sub CreateShortcut()
        Dim shortcut As Object
        Try
            Dim wsh As Object
            wsh = CreateObject("WScript.Shell")
            ' Nothing is written to disk until Save, and WindowStyle 1 opens a normal window.
            shortcut = wsh.CreateShortcut(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & StrShortCut & ".lnk")
            shortcut.TargetPath = System.AppDomain.CurrentDomain.BaseDirectory & My.Application.Info.AssemblyName & ".exe"
            shortcut.WindowStyle = 1

            shortcut.Save()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
