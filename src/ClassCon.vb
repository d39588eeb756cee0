' Keeps process-wide database state in shared fields: an OLE DB connection, command and reader for
' the main Enroll Access database, a second set for another Access file, and an Oracle set. Each
' Establish method rebuilds its connection string from user settings and opens the connection.
' Company_Name and Product_Activation then run on sqlcon through the single shared mycommand and
' SQLread. EstablishConnection must therefore have succeeded first, and each reader must be closed
' before the next query executes. Repair_DB compacts the Enroll file on disk, and the remaining
' fields hold settings text and window-animation flags.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.OracleClient

Public Class ClassCon

    Public Shared sqlcon As OleDbConnection = New OleDbConnection 'objet de connexion à la Base de données 

    Public Shared SQLread As OleDbDataReader 'objet lecteur de données
    ''' <summary>
    ''' Shared by Company_Name and Product_Activation, which each reassign Connection and
    ''' CommandText before executing, so neither depends on what the other left on it.
    ''' </summary>
    Public Shared mycommand As OleDbCommand = New OleDbCommand()
    Public Shared sqlconMdb As OleDbConnection = New OleDbConnection 'objet de connexion à la Base de données 
    Public Shared SQLreadMdb As OleDbDataReader 'objet lecteur de données
    Public Shared mycommandMdb As OleDbCommand = New OleDbCommand()
    Public Shared sqlORA As OracleConnection = New OracleConnection 'objet de connexion à la Base de données 
    Public Shared SQLReadORA As OracleDataReader 'objet lecteur de données
    Public Shared ORAcommand As OracleCommand = New OracleCommand()

    ''' <summary>
    ''' Flag values for the dwFlags argument of AnimateWindow; winBlend and AW_BLEND hold the same
    ''' value.
    ''' </summary>
    Public Shared winHide As Integer = &H10000    'Hides any window
    Public Shared winBlend As Integer = &H80000
    Public Shared intInc As Integer = 0

    Public Const AW_BLEND As Int32 = &H80000  'Fondu
    Public Shared p As New Process
    ''' <summary>
    ''' Win32 window animation: dwTime is the duration in milliseconds and dwFlags combines the
    ''' flags above, for example winBlend Or winHide to fade a window out.
    ''' </summary>
    Public Declare Function AnimateWindow Lib "user32" (ByVal hwnd As Integer, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Boolean
    Public Shared bl_pers As Boolean = False
    Public Shared str_company, str_cod_company As String
    Public Shared GradientAngle As Single
    Public Shared StrSMTP, StrMail, StrPass As String
    Public Shared strSauveParam As String
    Public Shared myExportFile As String
    Public Shared myImportFile As String
    Public Shared BlCheck As Boolean = False
    ' variable de stoquage du chemin des lnk
    Public Shared UPconfig As String = ""
    Public Shared UPctrl As String = ""
    Public Shared UPrpt As String = ""
    Public Shared UPsettings As String = ""
    Public Shared UPoptions As String = ""
    Public Shared UPtools As String = ""
    Public Shared UPcnx As String = ""
    Public Shared UPenroll As String = ""
    Public Shared UPdel As String = ""
    Public Shared UPdownload As String = ""
    Public Shared UPupload As String = ""
    Public Shared UPusb As String = ""
    Public Shared UPtime As String = ""
    Public Shared UPparam As String = ""
    Public Shared UPPrvAdmins As String = ""
    Public Shared UPManualPnt As String = ""
    Public Shared UPmdb As String = ""

    ' appel de la fonction pour connecter a la base de donnée d'Click
    Public Shared Function EstablishConnection() As Boolean
        ' A fresh connection object is built on every call. With str_db_path unset the Jet string
        ' points at Enroll.mdb under |DataDirectory|; otherwise a folder setting such as D:\Data
        ' becomes D:\Data\Enroll.mdb, so the setting holds a folder, not a file.
        sqlcon = New OleDbConnection
        If My.Settings.str_db_path = Nothing Then
            My.Settings("EnrollConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\Enroll.mdb;Persist Security Info=True;Jet OLEDB:Database Password=<db-password>"
        Else
            My.Settings("EnrollConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Settings.str_db_path & "\Enroll.mdb;Persist Security Info=True;Jet OLEDB:Database Password=<db-password>"
        End If
        sqlcon.ConnectionString = My.Settings.EnrollConnectionString
        ' A failed Open throws instead of leaving the state closed, so a missing file or a refused
        ' login reaches the caller as an exception rather than as False.
        sqlcon.Open()
        If sqlcon.State = ConnectionState.Open Then
            Return True
        Else
            MsgBox("Erreur dans la connexion", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return False
        End If
    End Function

    Public Shared Function EstablishConnection_Mdb() As Boolean
        sqlconMdb = New OleDbConnection
        ' Unlike the Enroll string, str_mdb_att is used as the complete path of the file itself.
        sqlconMdb.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Settings.str_mdb_att & ";"
        sqlconMdb.Open()
        If sqlconMdb.State = ConnectionState.Open Then
            Return True
        Else
            MsgBox("Erreur dans la connexion", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return False
        End If
    End Function


    Public Shared Function EstablishORAConnection() As Boolean
        sqlORA = New OracleConnection
        ' Without a configured server a fixed fallback string is used; otherwise source and login
        ' come from db_server, db_user and db_pass, and Open throws on failure as with the Jet
        ' connections.
        If My.Settings.db_server = Nothing Then
            My.Settings("ConnectionString") = "Data Source=HOST;Persist Security Info=True;User ID=VELNOVO;Password=<password>;Unicode=True"
        Else
            My.Settings("ConnectionString") = "Data Source=" & My.Settings.db_server & ";Persist Security Info=True;User ID=" & My.Settings.db_user & ";Password=" & My.Settings.db_pass & ";Unicode=True"
        End If
        sqlORA.ConnectionString = My.Settings.ConnectionString
        sqlORA.Open()
        If sqlORA.State = ConnectionState.Open Then
            Return True
        Else
            MsgBox("Erreur dans la connexion", MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return False
        End If
    End Function

    ''' <summary>
    ''' The 46 settings are joined in a fixed order with a "|" after each one, the last included, so
    ''' splitting on "|" gives 47 items, the final one empty, with str_mdb_att at index 45; any
    ''' reader of this text must use the same positions.
    ''' </summary>
    Public Shared Sub Sauve_Param_Global()
        ' sauvgarde sous forme de chaine string de connecion à la base source de mensRH
        strSauveParam = My.Settings.product_key & "|" & My.Settings.matricule_length & "|" & My.Settings.admin_name & "|" & My.Settings.pass_word & "|" & My.Settings.db_server & "|" & My.Settings.db_user & "|" & My.Settings.db_pass & "|" & My.Settings.str_devices_count & "|" & My.Settings.demar_rage & "|" & My.Settings.str_screensaver & "|" & My.Settings.str_speed_screensaver & "|" & My.Settings.beep_last_enroll & "|" & My.Settings.always_only & "|" & My.Settings.splashscreen_timeout & "|" & My.Settings.str_db_path & "|" & My.Settings.str_security & "|" & My.Settings.str_init_sec & "|" & My.Settings.edit_db_location & "|" & My.Settings.auto_update & "|" & My.Settings.skin & "|" & My.Settings.option_bin_oct_dec_hex & "|" & My.Settings.repair_DB & "|" & My.Settings.init_calendar & "|" & My.Settings.enable_platform & "|" & My.Settings.plat_form & "|" & My.Settings.str_path_export & "|" & My.Settings.str_path_import & "|" & My.Settings.loading_enroll_read & "|" & My.Settings.str_startup_path & "|" & My.Settings.single_mode & "|" & My.Settings.multi_cmp_mode & "|" & My.Settings.corresp_mat_pers & "|" & My.Settings.str_icons & "|" & My.Settings.disabled_pers & "|" & My.Settings.upgrade_reports & "|" & My.Settings.back_report & "|" & My.Settings.str_link_check & "|" & My.Settings.str_link_update & "|" & My.Settings.str_hour_supp & "|" & My.Settings.str_calc & "|" & My.Settings.str_calc_activ & "|" & My.Settings.str_minutes & "|" & My.Settings.str_excel_log_export & "|" & My.Settings.str_ctr_ping & "|" & My.Settings.str_auto_logdata & "|" & My.Settings.str_mdb_att & "|"
    End Sub

    Public Shared Sub Company_Name()
        ' The ? placeholder is bound by position under OLE DB, so the "@cod_soc" name plays no
        ' part; a Nothing company code is sent as an empty string.
        With mycommand
            .Connection = sqlcon
            .CommandText = "select LIB_SOC from TBLSOCIETE where cod_soc=?"
            .Parameters.Clear()
            .Parameters.AddWithValue("@cod_soc", If(str_cod_company, ""))
        End With
        SQLread = mycommand.ExecuteReader
        ' Reset first so that no matching row leaves str_company as Nothing; with several matches
        ' the last row read wins.
        str_company = Nothing
        While SQLread.Read
            str_company = SQLread(0).ToString
        End While
        SQLread.Close()
        mycommand.Parameters.Clear()
    End Sub

    'Compact Database Enroll
    Public Shared Sub Repair_DB()
        Dim st1 As IO.FileStream = Nothing
        Dim st2 As IO.FileStream = Nothing
        ' The working folder is the application base directory when str_db_path is unset, or that
        ' path plus a backslash, so every later file name is simply appended to it.
        Try
            Dim Base1 As String
            Dim Base2 As String
            Dim JetEngine As Object
            Dim Fic2 As IO.FileStream
            Dim ir As Long
            Dim T As Long
            Dim DBENROLL As String = Nothing
            If My.Settings.str_db_path = Nothing Then
                DBENROLL = System.AppDomain.CurrentDomain.BaseDirectory
            Else
                DBENROLL = My.Settings.str_db_path & "\"
            End If
            If Not IO.Directory.Exists(DBENROLL & "DataCopy") Then
                IO.Directory.CreateDirectory(DBENROLL & "DataCopy")
            End If
            If IO.File.Exists(DBENROLL & "Enroll.mdb") Then
            End If
            ' CompactDatabase fails when its destination already exists, so a Compact_Enroll.mdb
            ' left by an earlier run is removed first.
            If IO.File.Exists(DBENROLL & "Compact_Enroll.mdb") Then
                IO.File.Delete(DBENROLL & "Compact_Enroll.mdb")
            End If
            ' Late-bound JRO engine; compaction needs Enroll.mdb not to be open elsewhere,
            ' including through sqlcon when it points at the same file.
            JetEngine = CreateObject("JRO.JetEngine")
            JetEngine.CompactDatabase("provider=microsoft.jet.oledb.4.0;data source=" & DBENROLL & "Enroll.mdb;Jet OLEDB:Database Password=<db-password>", "provider=microsoft.jet.oledb.4.0;data source=" & DBENROLL & "Compact_Enroll.mdb;Jet OLEDB:Database Password=<db-password>")
            Base1 = DBENROLL & "Compact_Enroll.mdb"
            Base2 = DBENROLL & "DataCopy\Enroll.mdb"
            ' The compacted file is copied byte by byte into DataCopy\Enroll.mdb, yielding to the
            ' message loop every 1000 bytes: a 2,500-byte file gives T = 2499 and DoEvents at
            ' offsets 0, 1000 and 2000.
            st1 = New System.IO.FileStream(Base1, IO.FileMode.Open)
            st2 = New System.IO.FileStream(Base2, IO.FileMode.Create)
            T = st1.Length - 1
            For ir = 0 To T
                st2.WriteByte(st1.ReadByte())
                If ir Mod 1000 = 0 Then Application.DoEvents()
            Next ir
            st1.Close()
            Fic2 = New System.IO.FileStream(DBENROLL & "Enroll.mdb", IO.FileMode.Open)
            Dim T1 As String = (Fic2.Length) / 1024
            Fic2.Close()
            ' The uncompacted original is deleted and the compacted file renamed in its place, so
            ' DataCopy ends up holding a copy of the compacted database, not of the original.
            IO.File.Delete(DBENROLL & "Enroll.mdb")
            My.Computer.FileSystem.RenameFile(DBENROLL & "Compact_Enroll.mdb", "Enroll.mdb")
            st1.Close()
            st2.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
        Finally
            If st1 IsNot Nothing Then st1.Close()
            If st2 IsNot Nothing Then st2.Close()
        End Try
    End Sub

    ' verifier si le produit est activer ou pas 
    Public Shared Sub Product_Activation()
        ' Acts only when product_key contains "TR": it counts the distinct days in TblPointages. A
        ' count of 50 or more sets BlCheck to True, while a lower count shows the days left, so 42
        ' days gives "Il reste 8". Without "TR" BlCheck keeps its previous value.
        Try
            If My.Settings.product_key.Contains("TR") = True Then
                Dim IntJour As Integer = 0
                With mycommand
                    .Connection = sqlcon
                    .CommandText = "select count(jour) as nbrjour from (select distinct jour from TblPointages)"
                End With
                SQLread = mycommand.ExecuteReader
                While SQLread.Read
                    IntJour = SQLread(0).ToString
                End While
                SQLread.Close()
                If IntJour >= "50" Then
                    MainMenu.NotifyIcon1.ShowBalloonTip(100, "Information", "Version d'essai,Vous pouvez pas ajouter d'autres journées de pointage", ToolTipIcon.Error)
                    BlCheck = True
                Else
                    MainMenu.NotifyIcon1.ShowBalloonTip(100, "Information", "Version d'essai,Il reste " & 50 - IntJour & " journée(s) de pointage", ToolTipIcon.Info)
                    BlCheck = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, My.Application.Info.Title)
            ' A check that throws is treated like an exhausted trial.
            BlCheck = True
        End Try
    End Sub

    ''' <summary>Closes the shared Enroll and Oracle readers when a lookup that threw left them open.</summary>
    Public Shared Sub CloseReaders()
        ' The null and IsClosed checks make it harmless to call before any query has run or more
        ' than once.
        If SQLread IsNot Nothing AndAlso Not SQLread.IsClosed Then SQLread.Close()
        If SQLReadORA IsNot Nothing AndAlso Not SQLReadORA.IsClosed Then SQLReadORA.Close()
    End Sub

End Class
