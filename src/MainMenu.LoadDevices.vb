Imports System.Data.OleDb
Imports AxMSTSCLib

Imports System.Drawing.Printing

Imports Microsoft.Office.Interop



Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Devices"

    Sub Load_Devices()
        ' Update UI with values
        If osVer.Major > 6 OrElse (osVer.Major = 6 AndAlso osVer.Minor >= 1) Then
            ListDevicesConnection.View = View.Tile
            ' Mono draws a line for every column in a tile, centred on it: the tile holds them all (line height + 2 apart), else they spill above it and the tiles overlap.
            ' Only about three such tiles fit: the list scrolls, and the tile leaves room for its vertical bar (else Mono shows a horizontal one too).
            ListDevicesConnection.Scrollable = True
            ListDevicesConnection.TileSize = New Size(ListDevicesConnection.ClientSize.Width - SystemInformation.VerticalScrollBarWidth, ListDevicesConnection.Columns.Count * (TextRenderer.MeasureText("A", ListDevicesConnection.Font).Height + 2))
        Else
            ListDevicesConnection.View = View.LargeIcon
        End If


        ' Each icon set gives a pair of image indexes, the connected one first: set n uses 2n and
        ' 2n+1, so "3" gives 6 and 7. Any other value falls back to 0 and 1.
        If My.Settings.str_icons = "1" Then
            cinticonyes = 2
            cinticonno = 3
        ElseIf My.Settings.str_icons = "2" Then
            cinticonyes = 4
            cinticonno = 5
        ElseIf My.Settings.str_icons = "3" Then
            cinticonyes = 6
            cinticonno = 7
        ElseIf My.Settings.str_icons = "4" Then
            cinticonyes = 8
            cinticonno = 9
        Else
            cinticonyes = 0
            cinticonno = 1
        End If

        With mycommand
            .Connection = sqlcon
            .CommandText = "select * from TblDevices order by ID_DEV"
        End With

        SQLread = mycommand.ExecuteReader

        ListDevicesConnection.Items.Clear()

        While SQLread.Read
            With ListDevicesConnection
                .Items.Add(SQLread.Item(1).ToString)
                ' Column indexes are positional from select *, so the subitem order depends on the
                ' table's column order.
                With .Items(.Items.Count - 1).SubItems
                    .Add("Déconnectée")
                    .Add(SQLread.Item(0).ToString)
                    .Add(SQLread.Item(2).ToString)
                    .Add(SQLread.Item(3).ToString)
                    .Add(SQLread.Item(4).ToString)
                    .Add(SQLread.Item(5).ToString)
                    .Add(SQLread.Item(8).ToString)
                    ' This is the row's 1-based position, counted after the add, so the first
                    ' device gets "1".
                    .Add(CStr(ListDevicesConnection.Items.Count))
                    .Add(SQLread.Item(6).ToString)
                    .Add(SQLread.Item(7).ToString)

                End With
                ' Every device starts out with the disconnected icon.
                ListDevicesConnection.Items(ListDevicesConnection.Items.Count - 1).ImageIndex = cinticonno
            End With
        End While
        SQLread.Close()

    End Sub
#End Region
End Class
