Namespace MD.Common
    ''' <summary>
    ''' A modal dialog that lets the user pick one of ScreenOptions.
    ''' </summary>
    Public Class ScreenChooser

#Region "   Private Vars"

        Private m_sTitle As String = ""
        Private m_sHeading As String = ""
        Private m_CanChooseNone As Boolean
        Private m_sNoneText As String = "&None"
        ''' <summary>
        ''' This list belongs to the chooser and is exposed read-only. Callers fill it in place
        ''' before ShowChooser, and the same list is shown again on later calls.
        ''' </summary>
        Private m_oScreenOptions As New ScreenChooserOptionList

#End Region

#Region "   Public Properties"

        ''' <summary>
        ''' The dialog's window title.
        ''' </summary>
        Public Property Title As String
            Get
                Return m_sTitle
            End Get
            Set(ByVal value As String)
                m_sTitle = value
            End Set
        End Property

        ''' <summary>
        ''' The text above the list.
        ''' </summary>
        Public Property Heading As String
            Get
                Return m_sHeading
            End Get
            Set(ByVal value As String)
                m_sHeading = value
            End Set
        End Property

        ''' <summary>
        ''' True adds a button, labelled NoneText, that chooses nothing.
        ''' </summary>
        Public Property CanChooseNone As Boolean
            Get
                Return m_CanChooseNone
            End Get
            Set(ByVal value As Boolean)
                m_CanChooseNone = value
            End Set
        End Property

        Public Property NoneText As String
            Get
                Return m_sNoneText
            End Get
            Set(ByVal value As String)
                m_sNoneText = value
            End Set
        End Property

        Public ReadOnly Property ScreenOptions As ScreenChooserOptionList
            Get
                Return m_oScreenOptions
            End Get
        End Property

#End Region

        ''' <summary>
        ''' Shows the dialog and returns the chosen option, or Nothing when the user chose none or
        ''' closed the dialog.
        ''' </summary>
        Public Function ShowChooser() As ScreenChooserOption
            ' Each call builds a fresh form and controls, and disposes them when the Using block
            ' ends. Only the properties carry over between calls.
            Using oDialog As New Form, _
                  lblHeading As New Label, _
                  lvwOptions As New ListView, _
                  btnOK As New Button, _
                  btnNone As New Button

                oDialog.Text = m_sTitle
                oDialog.FormBorderStyle = FormBorderStyle.FixedDialog
                oDialog.MaximizeBox = False
                oDialog.MinimizeBox = False
                oDialog.StartPosition = FormStartPosition.CenterScreen
                oDialog.ClientSize = New Size(520, 300)

                lblHeading.Text = m_sHeading
                ' With mnemonics off, an "&" in the heading shows as itself instead of underlining
                ' the next letter.
                lblHeading.UseMnemonic = False
                lblHeading.SetBounds(12, 12, 496, 36)

                lvwOptions.View = View.Details
                lvwOptions.FullRowSelect = True
                lvwOptions.MultiSelect = False
                lvwOptions.HideSelection = False
                lvwOptions.HeaderStyle = ColumnHeaderStyle.Nonclickable
                lvwOptions.SetBounds(12, 52, 496, 196)
                lvwOptions.Columns.Add("Name", 160)
                lvwOptions.Columns.Add("Description", 310)
                ' Rows follow the list order. Tag keeps the option object, so the selected row
                ' maps straight back to it.
                For Each oOption As ScreenChooserOption In m_oScreenOptions
                    Dim oItem As New ListViewItem(New String() {oOption.Name, oOption.Description})
                    oItem.Tag = oOption
                    lvwOptions.Items.Add(oItem)
                Next
                ' The first row is selected beforehand, so OK or Enter returns it at once. With an
                ' empty list nothing is selected, and OK gives Nothing.
                If lvwOptions.Items.Count > 0 Then
                    lvwOptions.Items(0).Selected = True
                    lvwOptions.Items(0).Focused = True
                End If
                ' Double-clicking a row or pressing Enter on it presses OK, which closes the
                ' dialog with OK.
                AddHandler lvwOptions.ItemActivate, Sub(sender As Object, e As EventArgs) btnOK.PerformClick()

                btnOK.Text = "&OK"
                btnOK.DialogResult = DialogResult.OK
                ' When None is shown, OK moves left to 352 and ends at 427, leaving a 6-pixel gap
                ' before None at 433. Otherwise OK takes the right-hand slot at 433.
                btnOK.SetBounds(If(m_CanChooseNone, 352, 433), 260, 75, 26)
                oDialog.AcceptButton = btnOK

                btnNone.Text = m_sNoneText
                ' None returns Cancel, the same result as closing the window, so both lead to
                ' Nothing.
                btnNone.DialogResult = DialogResult.Cancel
                btnNone.SetBounds(433, 260, 75, 26)
                btnNone.Visible = m_CanChooseNone
                ' Escape is tied to the None button only when that button is visible.
                If m_CanChooseNone Then oDialog.CancelButton = btnNone

                oDialog.Controls.AddRange(New Control() {lblHeading, lvwOptions, btnOK, btnNone})
                oDialog.ActiveControl = lvwOptions

                ' A selected row is also required, because OK can be pressed with an empty list or
                ' with no row selected.
                If oDialog.ShowDialog() = DialogResult.OK AndAlso lvwOptions.SelectedItems.Count > 0 Then
                    Return DirectCast(lvwOptions.SelectedItems(0).Tag, ScreenChooserOption)
                End If
                Return Nothing
            End Using
        End Function

    End Class
End Namespace
