Imports System
Imports System.IO.File
Imports CloudToolkitN6
Imports System.Data.DataTable
Imports System.Data.Oledb
Imports System.Data.OracleClient
Imports System.Net.Mail
Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack.Dialogs


Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the row menu is about to open. The menu items are shared by all twenty
    ''' terminal slots, so this handler rewires every item to the handlers of the slot that belongs
    ''' to the selected row, and sets the connect item's label and icon from that row's state.
    ''' </summary>
    Private Sub CMS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
        ' With no row selected the menu is cancelled and the method leaves at once. Every later
        ' step reads SelectedIndices(0) and SelectedItems(0), which would throw on an empty
        ' selection.
        If (ListDevicesConnection.SelectedItems.Count = 0) Then : e.Cancel = True : Exit Sub : Else
            ' Every slot's handler is detached from every item before the new one is attached.
            ' Without this, handlers would pile up across openings, and a single click would run
            ' the action for each terminal that was right-clicked before, or run it twice for the
            ' same one. Removing a handler that is not attached does nothing in .NET, so removing
            ' all twenty is harmless whichever slot was wired last time.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect_Click
            ' Slot 2 of the connect group. RemoveHandler detaches a delegate only when it names
            ' the same method on this same form instance, so a fresh AddressOf here still matches
            ' the delegate that AddHandler created on an earlier opening.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect2_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect3_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect4_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect5_Click
            ' Slot 6. The order of removals inside a group has no effect on the result, because
            ' each line targets a different method and none of them depends on another having run
            ' first.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect6_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect7_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect8_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect9_Click
            ' Slot 10. SplitBtnConnect_Click, with no digit, stands for slot 1, and the suffixes
            ' then run without gaps up to 20. They match the twenty attach blocks further down
            ' that read column 8.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect10_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect11_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect12_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect13_Click
            ' Slot 14. A handler attached to this item under some other method name is not touched
            ' by this group. Only the twenty names listed here are removed.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect14_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect15_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect16_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect17_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect18_Click
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect19_Click
            ' Slot 20 closes the connect group. Once it has run, none of the connect handlers this
            ' method attaches is left on SplitCMSConnect from an earlier opening. If no attach
            ' block below matches, a click on the item reaches none of them.
            RemoveHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect20_Click
            ' The log-download item is cleared of all twenty slot handlers, as with the connect
            ' item.
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData_LinkClicked
            ' Slot 2 of the log group. Every removal group lists the slots in the same order, 1 to
            ' 20. The groups also follow the item order used inside each attach block, which makes
            ' a gap easy to find by comparing them.
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData2_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData3_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData4_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData5_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData6_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData7_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData8_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData9_LinkClicked
            ' Slot 10 of the log group. None of these removals depends on the selected row. All of
            ' them run on every opening that gets past the empty-selection check, before column 1
            ' or column 8 is read.
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData10_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData11_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData12_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData13_LinkClicked
            ' Slot 14 of the log group. Removal needs the exact named method. A lambda or a
            ' different method with the same signature, if attached to this item, would not be
            ' matched by any of these lines.
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData14_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData15_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData16_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData17_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData18_LinkClicked
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData19_LinkClicked
            ' Last of the log group. Every removal comes before any AddHandler, so the twenty
            ' attach blocks could be reordered without changing which handlers end up attached.
            RemoveHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData20_LinkClicked
            ' This item is attached to the same LinkGeneralLogData handlers as CMSGeneralLogData,
            ' so it needs its own full set of removals. Removing them from CMSGeneralLogData does
            ' not detach them here.
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData_LinkClicked
            ' Slot 2 for the dated log item. The list mirrors the CMSGeneralLogData group method
            ' by method, and only the item whose handler list is edited changes.
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData2_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData3_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData4_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData5_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData6_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData7_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData8_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData9_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData10_LinkClicked
            ' Slot 11 of the dated group. If this group and the CMSGeneralLogData group drift
            ' apart, one of the two log items would keep a stale LinkGeneralLogData handler while
            ' the other is cleared.
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData11_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData12_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData13_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData14_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData15_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData16_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData17_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData18_LinkClicked
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData19_LinkClicked
            ' After this line both log items are stripped of every LinkGeneralLogData handler.
            ' When an attach block then adds the same method to both, each item holds it once, and
            ' a click on either one runs it once.
            RemoveHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData20_LinkClicked
            ' The same removal rule applies to each remaining item: all twenty handlers, because
            ' any of them may be attached from an earlier opening.
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount_LinkClicked
            ' Slot 2 of the record-count group. A slot left out of any removal group would let
            ' that slot's handler stay on the item after the menu opens for another row. A click
            ' would then run the handlers of both slots.
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount2_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount3_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount4_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount5_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount6_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount7_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount8_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount9_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount10_LinkClicked
            ' Slot 11 of the record-count group. Each removal names its method directly, so
            ' renaming one of these handlers means changing it here, in its attach block, and
            ' wherever else it is declared.
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount11_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount12_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount13_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount14_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount15_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount16_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount17_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount18_LinkClicked
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount19_LinkClicked
            ' End of the record-count group, the fourth of the twelve items. Twelve items times
            ' twenty slots gives 240 removals in all. These are the same twelve items that every
            ' attach block below wires for one slot.
            RemoveHandler CMSRecordCount.Click, AddressOf LinkRecordCount20_LinkClicked
            ' The log-clearing item is cleared the same way. A stale handler here would run this
            ' action against a terminal other than the selected one.
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog_LinkClicked
            ' Slot 2 of the CMSClearGLog group. This item is paired only with the LinkClearGLog
            ' methods, and no other item in this method is wired to them.
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog2_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog3_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog4_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog5_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog6_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog7_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog8_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog9_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog10_LinkClicked
            ' Slot 11 of the CMSClearGLog group. Each numbered method is a separate member, so
            ' every slot needs its own line here. A slot missing from this list would stay
            ' attached once it had been wired.
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog11_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog12_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog13_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog14_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog15_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog16_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog17_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog18_LinkClicked
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog19_LinkClicked
            ' Last CMSClearGLog removal. From here until the matching attach block, this item
            ' carries none of the LinkClearGLog handlers.
            RemoveHandler CMSClearGLog.Click, AddressOf LinkClearGLog20_LinkClicked
            ' Start of the CMSPersInfos group, with the unnumbered LinkPersInfos_LinkClicked as
            ' slot 1. Like the others, it lists all twenty methods, so only the slot attached
            ' below answers a click on this item.
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos2_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos3_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos4_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos5_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos6_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos7_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos8_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos9_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos10_LinkClicked
            ' Slot 11 of the CMSPersInfos group. These lines run even when column 8 later fails to
            ' convert, because that column is read only after every removal group has finished.
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos11_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos12_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos13_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos14_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos15_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos16_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos17_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos18_LinkClicked
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos19_LinkClicked
            ' End of the CMSPersInfos group. The upload group that follows uses a separate family
            ' of methods. Clearing this item therefore leaves CMSUploadPersInfos untouched until
            ' its own group runs.
            RemoveHandler CMSPersInfos.Click, AddressOf LinkPersInfos20_LinkClicked
            ' Upload item: all twenty slot handlers are removed before one is attached below.
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos_LinkClicked
            ' Slot 2 of the CMSUploadPersInfos group. LinkPersInfos and LinkUploadPersInfos never
            ' share an item here, so each group only needs its own family of twenty names.
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos2_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos3_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos4_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos5_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos6_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos7_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos8_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos9_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos10_LinkClicked
            ' Slot 11 of the upload group. The numbering matches the LinkPersInfos family slot for
            ' slot, so a row's two items always point at methods with the same suffix.
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos11_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos12_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos13_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos14_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos15_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos16_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos17_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos18_LinkClicked
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos19_LinkClicked
            ' End of the upload group. The same slot 1 to 20 pattern repeats for each of the five
            ' items still to be cleared: the USB log, time, ping, admin-privilege and device-info
            ' items.
            RemoveHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos20_LinkClicked
            ' USB log item: same full removal.
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB_LinkClicked
            ' Slot 2 of the USB log group. These methods form their own family, separate from the
            ' LinkGeneralLogData methods shared by the two other log items, so none of these
            ' removals affects those items.
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB2_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB3_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB4_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB5_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB6_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB7_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB8_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB9_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB10_LinkClicked
            ' Slot 11 of the USB log group. It uses the same suffix scheme as the other families,
            ' with no suffix for slot 1 and 2 to 20 for the rest.
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB11_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB12_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB13_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB14_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB15_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB16_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB17_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB18_LinkClicked
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB19_LinkClicked
            ' Last USB log removal. After it, CMSGeneralLogDataFromUSB holds none of its twenty
            ' slot handlers.
            RemoveHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB20_LinkClicked
            ' Time sync item: same full removal. A leftover handler would set the time on the
            ' previously selected terminal as well.
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime_LinkClicked
            ' Slot 2 of the time group. Only LinkSynchronizeTime methods are removed here, and
            ' CMSSynchronizeTime gets no handler from any other family in the attach blocks.
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime2_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime3_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime4_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime5_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime6_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime7_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime8_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime9_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime10_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime11_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime12_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime13_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime14_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime15_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime16_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime17_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime18_LinkClicked
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime19_LinkClicked
            ' End of the time group. A handler removed here can be attached again below only
            ' through the block whose number equals column 8, which is one slot per opening.
            RemoveHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime20_LinkClicked
            ' Ping item: same full removal.
            RemoveHandler CMSPing.Click, AddressOf LinkPing_LinkClicked
            ' Slot 2 of the ping group. As with the others, a missing line here would not fail at
            ' once. It would show only as a click that runs the action for two terminals.
            RemoveHandler CMSPing.Click, AddressOf LinkPing2_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing3_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing4_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing5_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing6_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing7_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing8_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing9_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing10_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing11_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing12_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing13_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing14_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing15_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing16_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing17_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing18_LinkClicked
            RemoveHandler CMSPing.Click, AddressOf LinkPing19_LinkClicked
            ' Last ping removal. CMSPing is now free of all twenty LinkPing handlers.
            RemoveHandler CMSPing.Click, AddressOf LinkPing20_LinkClicked
            ' Admin-privilege item: same full removal. A leftover handler would apply this action
            ' to an earlier terminal as well.
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges_LinkClicked
            ' Slot 2 of the CMSClearAdminsPrivileges group, with the same pattern and suffixes as
            ' the groups above.
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges2_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges3_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges4_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges5_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges6_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges7_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges8_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges9_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges10_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges11_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges12_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges13_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges14_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges15_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges16_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges17_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges18_LinkClicked
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges19_LinkClicked
            ' End of the CMSClearAdminsPrivileges group. One group remains, for CmsDeviceInfos.
            RemoveHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges20_LinkClicked
            ' The name CmsDeviceInfos differs in case from the other items. VB names are not
            ' case-sensitive, so any spelling refers to the same item.
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos_LinkClicked
            ' Slot 2 of the CmsDeviceInfos group, the last of the twelve items to be cleared.
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos2_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos3_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos4_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos5_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos6_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos7_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos8_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos9_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos10_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos11_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos12_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos13_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos14_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos15_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos16_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos17_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos18_LinkClicked
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos19_LinkClicked
            ' Last of the 240 removals. From here no item holds any of the slot handlers this
            ' method manages, and the selected row's state and slot number decide what is set
            ' next. If a later step throws, for example when column 8 does not convert, the items
            ' stay without these handlers until the menu opens again for a row whose number
            ' converts.
            RemoveHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos20_LinkClicked
            ' Column 1 holds the row's connection state. Only the exact text "Connectée" gives the
            ' disconnect label. Any other text, including an empty cell, gives the connect label.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(1).Text = "Connectée") Then
                ' The leading "&" makes D the menu access key. The row text from column 0 is
                ' appended as is, so a terminal name containing "&" loses that character on screen
                ' and gains its own access key.
                SplitCMSConnect.Text = "&Déconnecter (" & ListDevicesConnection.SelectedItems(0).Text & ")"
                ' My.Settings.str_icons holds the icon-set choice as text. "1" to "4" pick a set,
                ' and any other value, including empty, falls through to the default images.
                If (My.Settings.str_icons = "1") Then
                    ' Set "1" uses offline32 here and in the connect branch too. With this set the
                    ' image looks the same in both states, and only the label tells them apart.
                    SplitCMSConnect.Image = My.Resources.offline32
                ElseIf (My.Settings.str_icons = "2") Then
                    ' Set "2" gives lightred32 with the disconnect label, while the connect branch
                    ' uses lightgreen32. In this set, red marks a row shown as connected.
                    SplitCMSConnect.Image = My.Resources.lightred32
                ElseIf (My.Settings.str_icons = "3") Then
                    ' Set "3" gives smileyangry32 here, paired with smileysmile32 in the connect
                    ' branch.
                    SplitCMSConnect.Image = My.Resources.smileyangry32
                ElseIf (My.Settings.str_icons = "4") Then
                    ' Set "4" gives prisesred32 here, paired with prisesgreen32 in the connect
                    ' branch.
                    SplitCMSConnect.Image = My.Resources.prisesred32
                Else
                    ' red32 is the default image for a connected row. A new icon set has to be
                    ' added to both branches. If it is added to only one, rows in the other state
                    ' still fall through to the default images.
                    SplitCMSConnect.Image = My.Resources.red32
                End If
            Else
                ' The connect item keeps the same slot handler whichever label it shows. Only the
                ' text and image depend on the state in column 1.
                SplitCMSConnect.Text = "&Connecter (" & ListDevicesConnection.SelectedItems(0).Text & ")"
                ' The same icon-set values apply as in the disconnect branch, with the images for
                ' the not-connected state.
                If (My.Settings.str_icons = "1") Then
                    ' Set "1" gives offline32 again. It is the only set whose two branches pick
                    ' the same image.
                    SplitCMSConnect.Image = My.Resources.offline32
                ElseIf (My.Settings.str_icons = "2") Then
                    ' lightgreen32 is the counterpart of lightred32 in the disconnect branch.
                    SplitCMSConnect.Image = My.Resources.lightgreen32
                ElseIf (My.Settings.str_icons = "3") Then
                    ' smileysmile32 is the counterpart of smileyangry32 in the disconnect branch.
                    SplitCMSConnect.Image = My.Resources.smileysmile32
                ElseIf (My.Settings.str_icons = "4") Then
                    ' prisesgreen32 is the counterpart of prisesred32 in the disconnect branch.
                    SplitCMSConnect.Image = My.Resources.prisesgreen32
                Else
                    ' green32 covers any value outside "1" to "4" and is the counterpart of red32.
                    ' The setting is read on every opening, so a changed My.Settings.str_icons
                    ' takes effect the next time the menu opens.
                    SplitCMSConnect.Image = My.Resources.green32
                End If
            End If
            ' Column 8 holds the slot number, 1 to 20, that ties a row to its set of handlers.
            ' Comparing the text with an Integer converts the text to a number first. For example,
            ' "7", "07" and "7.0" all match slot 7 only. Text that is not a number fails to
            ' convert, and that exception is raised while the menu is opening.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 1) Then
                ' Each block attaches exactly one handler per item for its slot. Each item then
                ' runs one action for one terminal, because every handler was detached above.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect_Click
                ' When column 8 equals 1, the unnumbered method names are attached, since slot 1
                ' is the only slot without a digit suffix. A handler reached through this item
                ' gets the menu item as sender, because a ToolStripItem raises Click with itself
                ' as the sender.
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData_LinkClicked
                ' Both log items call the same slot handler. Any difference between the two must
                ' come from inside that handler, since nothing is passed here.
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData_LinkClicked
                ' Record-count handler for slot 1. At most one block runs per opening, because the
                ' twenty tests compare one converted value with twenty different numbers. The
                ' blocks are separate If statements, so the tests after a match still run but
                ' cannot match.
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount_LinkClicked
                ' Slot 1's LinkClearGLog handler. Had the slot 2 handler survived from an earlier
                ' opening, one click would run both LinkClearGLog methods, and the removal groups
                ' above stop that from happening.
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog_LinkClicked
                ' Slot 1's LinkPersInfos handler, kept apart from the upload handler attached
                ' next, which belongs to a different family.
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos_LinkClicked
                ' USB log handler for slot 1. It comes from the LinkGeneralLogDataFromUSB family,
                ' not the shared LinkGeneralLogData one used by the two log items above.
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges_LinkClicked
                ' Last of slot 1's twelve attachments. Every block ends with CmsDeviceInfos, and a
                ' block one line short would leave that item with no handler for rows of its slot.
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos_LinkClicked
            End If
            ' Slot 2 block. It has the same shape as slot 1 with every handler name ending in 2. A
            ' new menu action must be added to all twenty blocks and to the removal groups above.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 2) Then
                ' Slot 2's handlers. Column 8 is looked up and converted again for this test
                ' rather than once into a variable, so each of the twenty tests repeats the same
                ' lookup and conversion on the selected row.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect2_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData2_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData2_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount2_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog2_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos2_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos2_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB2_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime2_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing2_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges2_LinkClicked
                ' Twelfth and last attachment for slot 2, matching the twelve removal groups one
                ' to one.
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos2_LinkClicked
            End If
            ' Slot 3 block, same shape. Keeping the order of items the same in every block makes a
            ' missing or mismatched line easy to spot.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 3) Then
                ' Slot 3's handlers, attached only when the converted column 8 value is exactly 3.
                ' A value that converts to a number with a fraction matches no block and leaves
                ' every item without these handlers.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect3_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData3_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData3_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount3_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog3_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos3_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos3_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB3_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime3_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing3_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges3_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos3_LinkClicked
            End If
            ' Slot 4 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 4) Then
                ' Slot 4. Zero and negative numbers also match no block, so such a row still gets
                ' its label and image but none of the slot handlers.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect4_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData4_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData4_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount4_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog4_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos4_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos4_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB4_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime4_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing4_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges4_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos4_LinkClicked
            End If
            ' Slot 5 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 5) Then
                ' Slot 5. Two rows with the same number in column 8 get the same handlers, because
                ' that number is the only thing that ties a row to its slot.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect5_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData5_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData5_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount5_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog5_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos5_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos5_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB5_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime5_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing5_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges5_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos5_LinkClicked
            End If
            ' Slot 6 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 6) Then
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect6_Click
                ' As in every block, CMSGeneralLogData and CMSGeneralLogDataDate both receive
                ' LinkGeneralLogData6_LinkClicked, here and on the following line.
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData6_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData6_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount6_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog6_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos6_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos6_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB6_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime6_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing6_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges6_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos6_LinkClicked
            End If
            ' Slot 7 block, same shape. A row whose column 8 reads "7" ends up here, as in the
            ' example above.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 7) Then
                ' Slot 7. Nothing in this method loops over slots, so raising the number of
                ' terminal slots needs a new attach block like this one and a new line in each of
                ' the twelve removal groups.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect7_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData7_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData7_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount7_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog7_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos7_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos7_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB7_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime7_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing7_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges7_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos7_LinkClicked
            End If
            ' Slot 8 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 8) Then
                ' Slot 8. Each AddHandler builds a new delegate from AddressOf. The next opening's
                ' RemoveHandler matches it by method and form instance rather than by object
                ' identity, so the delegate built here can be removed there.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect8_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData8_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData8_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount8_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog8_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos8_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos8_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB8_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime8_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing8_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges8_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos8_LinkClicked
            End If
            ' Slot 9 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 9) Then
                ' Slot 9. Handlers are chosen only while the menu opens, for the row selected at
                ' that moment. This method does not rewire the items if the selection changes
                ' while the menu is shown.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect9_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData9_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData9_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount9_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog9_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos9_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos9_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB9_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime9_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing9_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges9_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos9_LinkClicked
            End If
            ' Slot 10 block, same shape. From here the number has two digits, but the comparison
            ' is numeric, so "10" does not also match slot 1.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 10) Then
                ' Slot 10's handlers. All twelve lines carry the suffix 10, and a copied block
                ' with one suffix left unchanged would wire that item to another slot's handler.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect10_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData10_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData10_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount10_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog10_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos10_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos10_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB10_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime10_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing10_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges10_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos10_LinkClicked
            End If
            ' Slot 11 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 11) Then
                ' Slot 11. The label set above names the terminal from column 0, while these
                ' handlers are picked by column 8. The two columns must describe the same terminal
                ' for the menu to act on the one it names.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect11_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData11_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData11_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount11_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog11_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos11_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos11_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB11_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime11_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing11_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges11_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos11_LinkClicked
            End If
            ' Slot 12 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 12) Then
                ' Slot 12. The order of AddHandler lines across different items has no effect,
                ' because each item keeps its own list of handlers.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect12_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData12_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData12_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount12_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog12_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos12_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos12_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB12_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime12_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing12_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges12_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos12_LinkClicked
            End If
            ' Slot 13 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 13) Then
                ' Slot 13. The items are wired the same way whether or not column 1 reads
                ' "Connectée". Only the connect item's label and image reflect the state.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect13_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData13_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData13_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount13_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog13_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos13_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos13_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB13_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime13_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing13_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges13_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos13_LinkClicked
            End If
            ' Slot 14 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 14) Then
                ' Slot 14. Only the first entry of the selection counts, because
                ' SelectedIndices(0) picks it even when several rows are selected. Any other
                ' selected rows have no effect on the wiring.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect14_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData14_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData14_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount14_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog14_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos14_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos14_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB14_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime14_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing14_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges14_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos14_LinkClicked
            End If
            ' Slot 15 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 15) Then
                ' Slot 15, with the same twelve items in the same order as every other block.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect15_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData15_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData15_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount15_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog15_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos15_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos15_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB15_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime15_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing15_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges15_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos15_LinkClicked
            End If
            ' Slot 16 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 16) Then
                ' Slot 16's handlers, attached only for a row whose column 8 converts to 16.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect16_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData16_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData16_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount16_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog16_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos16_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos16_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB16_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime16_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing16_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges16_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos16_LinkClicked
            End If
            ' Slot 17 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 17) Then
                ' Slot 17's handlers, attached only for a row whose column 8 converts to 17.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect17_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData17_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData17_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount17_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog17_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos17_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos17_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB17_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime17_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing17_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges17_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos17_LinkClicked
            End If
            ' Slot 18 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 18) Then
                ' Slot 18's handlers, attached only for a row whose column 8 converts to 18.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect18_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData18_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData18_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount18_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog18_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos18_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos18_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB18_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime18_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing18_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges18_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos18_LinkClicked
            End If
            ' Slot 19 block, same shape.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 19) Then
                ' Slot 19, the second-to-last block in the chain of tests.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect19_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData19_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData19_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount19_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog19_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos19_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos19_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB19_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime19_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing19_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges19_LinkClicked
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos19_LinkClicked
            End If
            ' Slot 20 is the highest number handled. A row with a larger number in column 8 gets
            ' no handlers on any item.
            If (ListDevicesConnection.Items(ListDevicesConnection.SelectedIndices(0)).SubItems(8).Text = 20) Then
                ' Slot 20's handlers. After this block the method ends, having attached at most
                ' one slot's set of handlers for this opening.
                AddHandler SplitCMSConnect.Click, AddressOf SplitBtnConnect20_Click
                AddHandler CMSGeneralLogData.Click, AddressOf LinkGeneralLogData20_LinkClicked
                AddHandler CMSGeneralLogDataDate.Click, AddressOf LinkGeneralLogData20_LinkClicked
                AddHandler CMSRecordCount.Click, AddressOf LinkRecordCount20_LinkClicked
                AddHandler CMSClearGLog.Click, AddressOf LinkClearGLog20_LinkClicked
                AddHandler CMSPersInfos.Click, AddressOf LinkPersInfos20_LinkClicked
                AddHandler CMSUploadPersInfos.Click, AddressOf LinkUploadPersInfos20_LinkClicked
                AddHandler CMSGeneralLogDataFromUSB.Click, AddressOf LinkGeneralLogDataFromUSB20_LinkClicked
                AddHandler CMSSynchronizeTime.Click, AddressOf LinkSynchronizeTime20_LinkClicked
                AddHandler CMSPing.Click, AddressOf LinkPing20_LinkClicked
                AddHandler CMSClearAdminsPrivileges.Click, AddressOf LinkClearAdminsPrivileges20_LinkClicked
                ' Last attachment. These handlers stay on the items after the menu closes and are
                ' removed only at the next opening that gets past the selection check. An opening
                ' cancelled for an empty selection leaves them in place.
                AddHandler CmsDeviceInfos.Click, AddressOf LinkDeviceInfos20_LinkClicked
            End If
        End If
    End Sub
End Class
