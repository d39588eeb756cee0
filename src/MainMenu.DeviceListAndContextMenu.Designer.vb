Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SplitCMSConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMSGeneralLogData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSRecordCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSClearGLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMSPersInfos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSUploadPersInfos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSGeneralLogDataFromUSB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMSSynchronizeTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents ListDevicesConnection As System.Windows.Forms.ListView
    Friend WithEvents lib_pnt As System.Windows.Forms.ColumnHeader
    Friend WithEvents state As System.Windows.Forms.ColumnHeader
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents type As System.Windows.Forms.ColumnHeader
    Friend WithEvents ip As System.Windows.Forms.ColumnHeader
    Friend WithEvents port As System.Windows.Forms.ColumnHeader
    Friend WithEvents colorHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents id_cmp As System.Windows.Forms.ColumnHeader
    Friend WithEvents num_count As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker11 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker12 As System.ComponentModel.BackgroundWorker
    Friend WithEvents autocnx As System.Windows.Forms.ColumnHeader
    Friend WithEvents autolog As System.Windows.Forms.ColumnHeader
    Friend WithEvents CmdTransferToDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FichecollectivedepointageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportUSBBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ImportFromFileBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMSPing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMSClearAdminsPrivileges As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmsDeviceInfos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmdPointagesBrut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RapportDétailléDePonctualitéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkCancelAsync As System.Windows.Forms.LinkLabel
    Friend WithEvents PnlStat As System.Windows.Forms.Panel
    Friend WithEvents LblOffPnt As System.Windows.Forms.Label
    Friend WithEvents LblOnPnt As System.Windows.Forms.Label
    Friend WithEvents PicOffPnt As System.Windows.Forms.PictureBox
    Friend WithEvents PicOnPnt As System.Windows.Forms.PictureBox
    Friend WithEvents BackgroundWorker13 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker14 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker15 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker16 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker17 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker18 As System.ComponentModel.BackgroundWorker

End Class
