Imports System.Collections.Generic
Imports System.Windows.Forms
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.DataModel
Imports DRADEVIO.bt.psda.Core.Library.DeviceDiscoveryLib.Utility

Namespace UI
    Public Class SettingList
        Private m_SnmpSettingManager As CSnmpSettingManager '' Control Module (SNMP Setting)
        Private m_SettingList As List(Of Hashtable)  '' All SNMP information (retrieved from CSnmpSettingManager)
        Private m_SettingFileName As String
        ''' <summary>
        ''' Must be set before the form loads, because Load builds the setting manager from this
        ''' file name.
        ''' </summary>
        Public Property SettingFileName() As String
            Get
                Return m_SettingFileName
            End Get
            Set(value As String)
                m_SettingFileName = value
            End Set
        End Property

        Private Sub SettingList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
            Try
                ' Settings are saved on every close, including the title-bar close button, so
                ' adds, edits and deletes made in this dialog are all written here. A failed save
                ' is shown to the user and the dialog closes without DialogResult OK.
                m_SnmpSettingManager.Save()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                MessageUtl.Warning(Me, ex.Message)
            End Try
        End Sub

        Private Sub SettingList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            '' Init UI common
            UIUtility.CCommonUI.InitFormCommonUi(Me, ToolTip1)
            UIUtility.CCommonUI.InitLabel(New Control() {lblTopDiscription_Acs}, Nothing)

            '' Add discription to context menu
            AppendMenuItem.Text = btnNew_AcsD.Text
            ' Menu captions are copied from the buttons so both show the same resource text.
            EditMenuItem.Text = btnEdit_AcsD.Text
            DeleteMenuItem.Text = btnRemove_Acs.Text


            '' Get all of SNMP information
            m_SnmpSettingManager = New CSnmpSettingManager(m_SettingFileName)
            ' Init must run before SettingList is read.
            m_SnmpSettingManager.Init()
            m_SettingList = m_SnmpSettingManager.SettingList

            '' Update UI
            initUI()
            updateUI()
            updateButtonEnable()
            updateCountLabel()
        End Sub

        Private Sub updateCountLabel()
            ' AllowUserToAddRows is False, so Rows.Count has no placeholder row and equals the
            ' number of entries.
            Me.lblCount.Text = String.Format(My.Resources.COMMON_LABEL_COUNT, Me.DeviceDataGridView.Rows.Count)
        End Sub

        '----------------------------------------------------------------------
        '' Init UI
        '----------------------------------------------------------------------
        Private Sub initUI()
            Me.DeviceDataGridView.Columns.Add("Mode", My.Resources.COLUMN_NAME_SEARCHMODE)
            Me.DeviceDataGridView.Columns.Add("Address", My.Resources.COLUMN_NAME_SEARCHADDRESS)
            ' Column indexes 0 and 1 follow the order the columns were added; updateRow writes to
            ' Cells(0) and Cells(1) the same way.
            Me.DeviceDataGridView.Columns(0).Width = 180
            Me.DeviceDataGridView.Columns(1).Width = 200
        End Sub

        '----------------------------------------------------------------------
        '' Update Form UI by setting data
        '----------------------------------------------------------------------
        Private Sub updateUI()
            Dim index As Integer
            ' The same array is reused for every row. Rows.Add copies the values into the new
            ' row's cells.
            Dim strs(1) As String

            '' Check Setting List
            If m_SettingList Is Nothing Then
                Return
            End If

            '' Update UI
            For Each setting As Hashtable In m_SettingList
                strs(0) = CheckUtl.GetModeDisplayString(setting)
                strs(1) = CheckUtl.GetAddressDisplayString(setting)
                index = DeviceDataGridView.Rows.Add(strs)
                ' Edit and remove find the setting through this Tag.
                DeviceDataGridView.Rows(index).Tag = setting
            Next
        End Sub

        Private Sub DeviceDataGridView_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DeviceDataGridView.CellDoubleClick
            '' Check Clicked position
            If e.RowIndex < 0 Then
                Return
            End If

            '' Request Edit
            btnEdit_AcsD.PerformClick()
        End Sub

        Private Sub DeviceDataGridView_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DeviceDataGridView.CellMouseDown
            '' Check clicked button and position
            If e.Button <> MouseButtons.Right OrElse (e.ColumnIndex < 0 Or e.RowIndex < 0) Then
                Return
            End If

            '' Get Clicked Cell and Row
            Dim clickedCell As DataGridViewCell = DeviceDataGridView(e.ColumnIndex, e.RowIndex)
            Dim clickedRow As DataGridViewRow = DeviceDataGridView.Rows(e.RowIndex)

            '' Change state to prepare selectable
            DeviceDataGridView.SuspendLayout()

            ' Right-clicking an already selected row keeps a multi-row selection, so Delete from
            ' the menu applies to all of them. Right-clicking any other row replaces the selection
            ' with that row.
            If DeviceDataGridView.SelectedRows.Contains(clickedRow) Then
                '' Do Nothing because Clicked row is selected already.
            Else
                '' Select Clicked row
                DeviceDataGridView.ClearSelection()
                ' After ClearSelection the cell is unselected, so this selects it. With
                ' FullRowSelect that selects the whole row.
                clickedCell.Selected = Not clickedCell.Selected
            End If

            '' Change state to prepare selectable
            DeviceDataGridView.ResumeLayout()
        End Sub

        Private Sub btnNew_AcsD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew_AcsD.Click
            '' Show dialog to select mode
            Dim selectDialog As New SelectModeDialog()
            If selectDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            Dim mode As CSnmpSettingManager.SearchModeEnum = selectDialog.Mode

            '' Get Setting dialog information
            Dim newSetting As Hashtable = m_SnmpSettingManager.CreateInstance(mode)
            Dim dialog As Form = getSettingForm(mode)
            ' Modes without a dialog in getSettingForm end here without adding anything.
            If dialog Is Nothing Then
                Return
            End If

            '' Set dialog information
            DirectCast(dialog, ISnmpSettingDialog).SettingData = newSetting '' Setting data
            ' At this point the list does not yet contain newSetting.
            DirectCast(dialog, ISnmpSettingDialog).SettingDataList = m_SettingList '' All of SNMP setting
            DirectCast(dialog, ISnmpSettingDialog).SettingManager = m_SnmpSettingManager '' Control Module

            '' Show dialog
            If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            '' Update Setting data
            m_SettingList.Add(newSetting)

            '' Update UI
            addToRow(newSetting)
            updateButtonEnable()
            updateCountLabel()
        End Sub

        Private Function getSettingForm(ByVal mode As CSnmpSettingManager.SearchModeEnum) As Form
            Select Case mode
                Case CSnmpSettingManager.SearchModeEnum.Ipv4Broadcast '' IPv4 Broadcast
                    Return New V4BroadcastSettingDialog
                Case CSnmpSettingManager.SearchModeEnum.Ipv4Unitcast '' IPv4 Unicast
                    Return New V4UnicastSettingDialog
                Case CSnmpSettingManager.SearchModeEnum.Ipv6Multicast '' IPv6 Multicast
                    Return New V6MulticastSettingDialog
                ' Any mode not listed has no dialog.
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Sub addToRow(ByVal setting As Hashtable)
            Dim strs(1) As String

            '' Change state to prepare selectable
            DeviceDataGridView.SuspendLayout()

            '' Deselect if selected
            For Each row As DataGridViewRow In DeviceDataGridView.SelectedRows
                row.Selected = False
            Next

            '' Add Row
            strs(0) = CheckUtl.GetModeDisplayString(setting)
            strs(1) = CheckUtl.GetAddressDisplayString(setting)
            Dim index As Integer = DeviceDataGridView.Rows.Add(strs)
            DeviceDataGridView.Rows(index).Tag = setting
            ' The new row becomes the only selection, so updateButtonEnable then enables Edit.
            DeviceDataGridView.Rows(index).Selected = True

            '' Resume layout
            DeviceDataGridView.ResumeLayout()
        End Sub

        Private Sub btnClose_Acs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose_Acs.Click
            Me.Close()
        End Sub

        Private Sub btnEdit_AcsD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit_AcsD.Click
            '' Confirm clicked condition
            If DeviceDataGridView.SelectedRows.Count <> 1 Then Return

            '' Keep edit row index
            Dim index As Integer = DeviceDataGridView.SelectedRows(0).Index

            '' Get Setting data(target) and dialog
            Dim targetSetting As Hashtable = DirectCast(DeviceDataGridView.SelectedRows(0).Tag, Hashtable)
            Dim dialog As Form = getSettingForm(CheckUtl.GetMode(targetSetting))

            '' Set dialog information
            DirectCast(dialog, ISnmpSettingDialog).SettingData = targetSetting '' Setting data
            DirectCast(dialog, ISnmpSettingDialog).SettingDataList = getDataList(targetSetting) '' All of SNMP setting except target setting
            DirectCast(dialog, ISnmpSettingDialog).SettingManager = m_SnmpSettingManager '' Control Module

            '' Show Dialog
            If dialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            '' Update UI
            updateRow(index, targetSetting)
            updateButtonEnable()
        End Sub

        '' Get All of setting information except target setting
        Private Function getDataList(ByVal target As Hashtable) As List(Of Hashtable)
            Dim list As New List(Of Hashtable)
            For Each setting As Hashtable In m_SettingList
                ' Hashtable.Equals is reference equality, so only the edited instance is left out,
                ' even if another entry has identical values.
                If Not setting.Equals(target) Then
                    list.Add(setting)
                End If
            Next
            Return list
        End Function

        Private Sub updateRow(ByVal rowIndex As Integer, ByVal setting As Hashtable)
            '' Update Row setting
            DeviceDataGridView.Rows(rowIndex).Cells(0).Value = CheckUtl.GetModeDisplayString(setting)
            DeviceDataGridView.Rows(rowIndex).Cells(1).Value = CheckUtl.GetAddressDisplayString(setting)
        End Sub

        Private Sub AppendMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendMenuItem.Click
            btnNew_AcsD.PerformClick()
        End Sub

        Private Sub EditMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditMenuItem.Click
            btnEdit_AcsD.PerformClick()
        End Sub

        Private Sub DeleteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteMenuItem.Click
            btnRemove_Acs.PerformClick()
        End Sub

        Private Sub btnRemove_Acs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove_Acs.Click
            '' Confirm selected row
            If DeviceDataGridView.SelectedRows.Count = 0 Then
                Return
            End If

            '' Confirm delete
            If MessageBox.Show(My.Resources.COMMON_MESSAGE_CONFIRMDELETE, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Return
            End If


            Dim targetSetting As Hashtable
            ' The index is read before any row is removed and afterwards points at the row just
            ' above the first entry of SelectedRows. For example, deleting row 2 of rows 0-4
            ' selects row 1, and deleting row 0 selects nothing.
            Dim index As Integer = DeviceDataGridView.SelectedRows(0).Index

            '' Change state to prepare selectable
            DeviceDataGridView.SuspendLayout()

            '' Delete setting and UI
            For Each row As DataGridViewRow In DeviceDataGridView.SelectedRows
                targetSetting = DirectCast(row.Tag, Hashtable)
                ' Tag holds the same Hashtable instance that sits in m_SettingList. Hashtable does
                ' not override Equals, so Remove matches it by reference.
                m_SettingList.Remove(targetSetting)
                DeviceDataGridView.Rows.Remove(row)
            Next

            '' Deselect all row
            index -= 1
            For Each row As DataGridViewRow In DeviceDataGridView.Rows
                row.Selected = False
            Next

            '' Select to focus
            If (index >= 0) AndAlso (index < DeviceDataGridView.Rows.Count) Then
                DeviceDataGridView.Rows(index).Selected = True
            End If

            '' Change state to prepare selectable
            DeviceDataGridView.ResumeLayout()

            '' Update UI (enable/disable button, etc..)
            updateButtonEnable()
            updateCountLabel()
        End Sub

        ''' <summary>
        ''' New is always enabled, Remove needs at least one selected row, and Edit needs exactly
        ''' one.
        ''' </summary>
        Private Sub updateButtonEnable()
            '' Enable button by default
            Dim newEnable As Boolean = True
            Dim removeEnable As Boolean
            Dim editEnable As Boolean = True

            '' Trick for Multi Select
            removeEnable = True

            '' Get selected and all row count
            Dim selectCount As Integer = DeviceDataGridView.SelectedRows.Count
            Dim rowCount As Integer = DeviceDataGridView.Rows.Count

            '' Check removeButton, if selectedRow equals 0, disable remove button 
            If (selectCount = 0) Then
                removeEnable = False
            End If

            '' Check editButton, if selected row count is not 1, disable edit button 
            If selectCount <> 1 Then
                editEnable = False
            End If

            '' Update button state
            btnNew_AcsD.Enabled = newEnable
            btnEdit_AcsD.Enabled = editEnable
            btnRemove_Acs.Enabled = removeEnable

            '' Update context menu state
            AppendMenuItem.Enabled = newEnable
            EditMenuItem.Enabled = editEnable
            DeleteMenuItem.Enabled = removeEnable
        End Sub

        ''' <summary>
        ''' Keyboard and mouse selection changes refresh the button and menu state.
        ''' </summary>
        Private Sub DeviceDataGridView_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DeviceDataGridView.KeyUp
            updateButtonEnable()
        End Sub

        Private Sub DeviceDataGridView_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DeviceDataGridView.MouseUp
            updateButtonEnable()
        End Sub
    End Class
End Namespace
