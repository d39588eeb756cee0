Imports System.IO

Public Class CPUInfos

    Private Sub CPUInfos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListInfos.Items.Clear()
        ' On Windows the processor is described by environment variables; elsewhere /proc/cpuinfo
        ' describes it when present.
        Dim strName As String = Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")
        Dim strVendor As String = Nothing
        Dim strSpeed As String = Nothing
        Dim strCache As String = Nothing
        Try
            If File.Exists("/proc/cpuinfo") Then
                For Each strLine As String In File.ReadAllLines("/proc/cpuinfo")
                    Dim i As Integer = strLine.IndexOf(":"c)
                    If i > 0 Then
                        Dim strKey As String = strLine.Substring(0, i).Trim
                        Dim strValue As String = strLine.Substring(i + 1).Trim
                        If strKey = "model name" And strName = Nothing Then strName = strValue
                        If strKey = "vendor_id" And strVendor = Nothing Then strVendor = strValue
                        If strKey = "cpu MHz" And strSpeed = Nothing Then strSpeed = strValue
                        If strKey = "cache size" And strCache = Nothing Then strCache = strValue
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        Add_Info("Processeur", strName)
        Add_Info("Fabricant", strVendor)
        Add_Info("Fréquence (MHz)", strSpeed)
        Add_Info("Mémoire cache", strCache)
        Add_Info("Architecture", Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE"))
        Add_Info("Niveau", Environment.GetEnvironmentVariable("PROCESSOR_LEVEL"))
        Add_Info("Révision", Environment.GetEnvironmentVariable("PROCESSOR_REVISION"))
        Add_Info("Nombre de processeurs logiques", Environment.ProcessorCount.ToString)
        Add_Info("Système d'exploitation", Environment.OSVersion.VersionString)
        Add_Info("Système 64 bits", If(Environment.Is64BitOperatingSystem, "Oui", "Non"))
        Add_Info("Processus 64 bits", If(Environment.Is64BitProcess, "Oui", "Non"))
        Add_Info("Nom de la machine", Environment.MachineName)
    End Sub

    ' A fact the machine does not give is left out.
    Private Sub Add_Info(ByVal strLib As String, ByVal strValue As String)
        If strValue = Nothing Then Exit Sub
        Dim item As New ListViewItem(strLib)
        item.SubItems.Add(strValue)
        ListInfos.Items.Add(item)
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
