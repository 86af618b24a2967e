' Edits the five user favourite links. Each link is stored as a numbered group of settings:
' enabled, caption, type, default, target, icon and external. Load fills cboFavourite with the
' five captions. Committing a choice there copies that link's settings into the editor controls
' and enables them. Changing the type, or picking an icon or target file, writes to settings and
' saves at once, and some of these also update the matching Connect command. btnUpdate writes the
' rest of the editor and the two library-menu flags, pushes caption and visibility to the Connect
' commands and the task pane menu items, saves, and returns OK.
Imports MAPforMindManager.Modules


Namespace Controls
Public Class UcMapFavouritesFrm
    ''' <summary>
    ''' Bitmap loaded from disk for the icon preview. It is replaced whenever
    ''' PopulateSelectedFavourite finds a stored icon path or LinkLabel3 loads a chosen file.
    ''' </summary>
    Dim _xImg As Bitmap
    Dim _myAnimator As FormAnimator
    Public Sub New()
        ' The animator is built before InitializeComponent and receives Me, so it is tied to this
        ' form instance; its arguments are the slide method, the Down and Up directions and 250.
        _myAnimator = New FormAnimator(Me,
            FormAnimator.AnimationMethod.Slide,
            FormAnimator.AnimationDirection.Down,
            FormAnimator.AnimationDirection.Up,
            250)

        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Only the favourite list and the library-menu check boxes are filled here; the editor
    ''' controls stay as designed until the user commits a favourite in cboFavourite.
    ''' </summary>
    Private Sub frmMapFavouriteConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Clearing first leaves exactly these five captions. Their order fixes the mapping every
        ' handler below relies on: index 0 is link 1 through index 4 is link 5.
        cboFavourite.Items.Clear()
        cboFavourite.Items.Add(My.Settings.MyLink1Caption)
        cboFavourite.Items.Add(My.Settings.MyLink2Caption)
        cboFavourite.Items.Add(My.Settings.MyLink3Caption)
        cboFavourite.Items.Add(My.Settings.MyLink4Caption)
        cboFavourite.Items.Add(My.Settings.MyLink5Caption)

        ' Library menus
        cbShowBiggerplateMnu.Checked = My.Settings.mnuBiggerplateEnabled
        ' These two flags are written back only by btnUpdate_Clicked.
        cbShowMapsForThatMnu.Checked = My.Settings.mnuMapsForThatEnabled


    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires when the user commits a choice, not when SelectedIndex is set
    ''' in code, so loading the editor never re-enters this handler.
    ''' </summary>
    Private Sub cboFavourite_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles _
        cboFavourite.SelectionChangeCommitted
        ' SelectedIndex is -1 when nothing is selected; no case then matches and the editor is
        ' left as it was.
        Dim selectedcboIndex As Integer = cboFavourite.SelectedIndex

        Select Case selectedcboIndex

            Case 0 ' 1 

                ' For example, picking the first caption gives index 0, so all seven MyLink1
                ' settings are passed and shown in the editor.
                PopulateSelectedFavourite(My.Settings.MyLink1Enabled, _
                     My.Settings.MyLink1Caption, My.Settings.MyLink1Type, _
                     My.Settings.MyLink1Default, My.Settings.MyLink1Target, My.Settings.MyLink1Icon, _
                     My.Settings.MyLink1External)


            Case 1 '2  

                PopulateSelectedFavourite(My.Settings.MyLink2Enabled, _
                    My.Settings.MyLink2Caption, My.Settings.MyLink2Type, _
                    My.Settings.MyLink2Default, My.Settings.MyLink2Target, My.Settings.MyLink2Icon, _
                    My.Settings.MyLink2External)

            Case 2 '3 

                PopulateSelectedFavourite(My.Settings.MyLink3Enabled, _
                    My.Settings.MyLink3Caption, My.Settings.MyLink3Type, _
                    My.Settings.MyLink3Default, My.Settings.MyLink3Target, My.Settings.MyLink3Icon, _
                    My.Settings.MyLink3External)

            Case 3 '4  

                PopulateSelectedFavourite(My.Settings.MyLink4Enabled, _
                  My.Settings.MyLink4Caption, My.Settings.MyLink4Type, _
                  My.Settings.MyLink4Default, My.Settings.MyLink4Target, My.Settings.MyLink4Icon, _
                  My.Settings.MyLink4External)

            Case 4 '5  

                PopulateSelectedFavourite(My.Settings.MyLink5Enabled, _
                 My.Settings.MyLink5Caption, My.Settings.MyLink5Type, _
                 My.Settings.MyLink5Default, My.Settings.MyLink5Target, My.Settings.MyLink5Icon, _
                 My.Settings.MyLink5External)



        End Select
    End Sub

    ''' <summary>
    ''' Copies one link's values into the editor controls and then enables them. The parameters are
    ''' ByRef but never assigned, so the settings properties passed in keep their values after the
    ''' call.
    ''' </summary>
    Private Sub PopulateSelectedFavourite(ByRef myLinkEnabled As Boolean, ByRef myLinkCaption As String, _
                                          ByRef myLinkType As String, ByRef myLinkDefault As Boolean, _
                                          ByRef myLinkTarget As String, ByRef myLinkIcon As String, _
                                          ByRef myLinkExternal As Boolean)

        ' The type string maps to cboType's index in the order file, macro, map, url, which must
        ' match cboType_SelectionChangeCommitted. An unrecognised type leaves cboType at its
        ' previous index.
        Select Case myLinkType
            Case "file"
                cboType.SelectedIndex = 0
            Case "macro"
                cboType.SelectedIndex = 1
            Case "map"
                cboType.SelectedIndex = 2
            Case "url"
                cboType.SelectedIndex = 3
        End Select

        txtFavouriteCaption.Text = myLinkCaption

        txtFavouriteTarget.Text = myLinkTarget

        cbxFavouriteEnabled.Checked = myLinkEnabled


        cbExternalBrowser.Checked = myLinkExternal

        cbDefaultFavourite.Checked = myLinkDefault

        ' A non-empty icon path is loaded from disk, with backslashes swapped for the platform
        ' separator, so on Windows the path is unchanged. If the file cannot be loaded,
        ' Image.FromFile throws before the controls below are enabled.
        If myLinkIcon.Length >= 1 Then
            ' set the xIcon image
            ' and create the Bitmap
            _xImg = Image.FromFile(myLinkIcon.Replace("\", IO.Path.DirectorySeparatorChar), True)
            'and show it in the PictureBox
            pbIcon.Image = _xImg
        Else
            ' An empty icon path always shows the url icon, whatever the link's type.
            pbIcon.Image = My.Resources.url_Icon_16
        End If

        ' Enabling follows the value assignments above. LinkLabel4 and cbExternalBrowser are
        ' enabled here for every type, whereas the type handler turns them on or off per type.
        cboType.Enabled = True

        txtFavouriteCaption.Enabled = True

        txtFavouriteTarget.Enabled = True

        LinkLabel4.Enabled = True

        pbIcon.Enabled = True

        LinkLabel3.Enabled = True

        cbxFavouriteEnabled.Enabled = True

        cbExternalBrowser.Enabled = True

        cbDefaultFavourite.Enabled = True

    End Sub
    ''' <summary>
    ''' Applies a new type to the selected favourite at once, without waiting for btnUpdate. The
    ''' link's icon setting and its Connect command image path are reset to the stock image for that
    ''' type, which replaces any custom icon chosen earlier. Caption and target are not touched.
    ''' </summary>
    Private Sub cboType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles _
        cboType.SelectionChangeCommitted

        ' The cases follow cboType's item order file, macro, map, url, the same order
        ' PopulateSelectedFavourite uses when it reads a type back.
        Dim selectedcboBoxIndex As Integer = cboType.SelectedIndex

        Select Case selectedcboBoxIndex
            Case 0
                ' file

                LinkLabel4.Enabled = True
                ' For file, macro and map types the target can be browsed through LinkLabel4, and
                ' the external browser option is disabled.
                cbExternalBrowser.Enabled = False

                ' The preview comes from an embedded resource. The stored path points under
                ' Connect.str_MapAppPath; if that were "C:\App", the path would be
                ' "C:\App\Images\file_Icon_16.png".
                pbIcon.Image = My.Resources.file_Icon_16

                ' With no favourite selected (-1), no case matches, so only the preview changes,
                ' yet Save below still runs.
                Select Case cboFavourite.SelectedIndex

                    Case 0
                        My.Settings.MyLink1Icon = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        Connect.cmd_MyLink1.ImagePath = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        My.Settings.MyLink1Type = "file"
                    Case 1
                        My.Settings.MyLink2Icon = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        Connect.cmd_MyLink2.ImagePath = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        My.Settings.MyLink2Type = "file"
                    Case 2
                        My.Settings.MyLink3Icon = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        Connect.cmd_MyLink3.ImagePath = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        My.Settings.MyLink3Type = "file"
                    Case 3
                        My.Settings.MyLink4Icon = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        Connect.cmd_MyLink4.ImagePath = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        My.Settings.MyLink4Type = "file"
                    Case 4
                        My.Settings.MyLink5Icon = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        Connect.cmd_MyLink5.ImagePath = Connect.str_MapAppPath & "\Images\file_Icon_16.png"
                        My.Settings.MyLink5Type = "file"
                End Select


            Case 1
                ' macro


                LinkLabel4.Enabled = True
                cbExternalBrowser.Enabled = False

                ' Same pattern as the file case: stock macro preview, then that favourite's icon
                ' path, command image path and type are set.
                pbIcon.Image = My.Resources.macro_icon_16

                Select Case cboFavourite.SelectedIndex

                    Case 0
                        My.Settings.MyLink1Icon = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        Connect.cmd_MyLink1.ImagePath = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        My.Settings.MyLink1Type = "macro"
                    Case 1
                        My.Settings.MyLink2Icon = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        Connect.cmd_MyLink2.ImagePath = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        My.Settings.MyLink2Type = "macro"
                    Case 2
                        My.Settings.MyLink3Icon = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        Connect.cmd_MyLink3.ImagePath = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        My.Settings.MyLink3Type = "macro"
                    Case 3
                        My.Settings.MyLink4Icon = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        Connect.cmd_MyLink4.ImagePath = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        My.Settings.MyLink4Type = "macro"
                    Case 4
                        My.Settings.MyLink5Icon = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        Connect.cmd_MyLink5.ImagePath = Connect.str_MapAppPath & "\Images\macro_icon_16.png"
                        My.Settings.MyLink5Type = "macro"
                End Select


            Case 2

                LinkLabel4.Enabled = True
                cbExternalBrowser.Enabled = False

                ' Same pattern with the map icon and type "map".
                pbIcon.Image = My.Resources.map_icon_16

                Select Case cboFavourite.SelectedIndex

                    Case 0
                        My.Settings.MyLink1Icon = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        Connect.cmd_MyLink1.ImagePath = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        My.Settings.MyLink1Type = "map"
                    Case 1
                        My.Settings.MyLink2Icon = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        Connect.cmd_MyLink2.ImagePath = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        My.Settings.MyLink2Type = "map"
                    Case 2
                        My.Settings.MyLink3Icon = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        Connect.cmd_MyLink3.ImagePath = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        My.Settings.MyLink3Type = "map"
                    Case 3
                        My.Settings.MyLink4Icon = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        Connect.cmd_MyLink4.ImagePath = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        My.Settings.MyLink4Type = "map"
                    Case 4
                        My.Settings.MyLink5Icon = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        Connect.cmd_MyLink5.ImagePath = Connect.str_MapAppPath & "\Images\map_Icon_16.png"
                        My.Settings.MyLink5Type = "map"
                End Select


            ' url is the only type that disables target browsing and enables the external browser
            ' check box.
            Case 3

                LinkLabel4.Enabled = False
                cbExternalBrowser.Enabled = True

                ' Same pattern with the url icon and type "url".
                pbIcon.Image = My.Resources.url_Icon_16

                Select Case cboFavourite.SelectedIndex

                    Case 0
                        My.Settings.MyLink1Icon = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        Connect.cmd_MyLink1.ImagePath = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        My.Settings.MyLink1Type = "url"
                    Case 1
                        My.Settings.MyLink2Icon = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        Connect.cmd_MyLink2.ImagePath = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        My.Settings.MyLink2Type = "url"
                    Case 2
                        My.Settings.MyLink3Icon = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        Connect.cmd_MyLink3.ImagePath = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        My.Settings.MyLink3Type = "url"
                    Case 3
                        My.Settings.MyLink4Icon = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        Connect.cmd_MyLink4.ImagePath = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        My.Settings.MyLink4Type = "url"
                    Case 4
                        My.Settings.MyLink5Icon = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        Connect.cmd_MyLink5.ImagePath = Connect.str_MapAppPath & "\Images\url_Icon_16.png"
                        My.Settings.MyLink5Type = "url"
                End Select


        End Select
        ' One Save covers whichever branch ran, including the case where no favourite matched.
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Writes the editor's caption, target, enabled, default and external values into the selected
    ''' favourite's settings. The new caption and visibility are pushed to the Connect command and
    ''' the task pane menu item for that favourite, then the library flags are stored and everything
    ''' is saved. Icon and type are not written here because their handlers already saved them.
    ''' </summary>
    Private Sub btnUpdate_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles _
        btnUpdate.Click

        ' With no favourite selected, all five cases are skipped, but the library flags are still
        ' saved and the form still returns OK.
        Select Case cboFavourite.SelectedIndex

            Case 0

                My.Settings.MyLink1Caption = txtFavouriteCaption.Text
                ' The command caption and the menu item text are read back from the setting just
                ' written, so all three hold the same text.
                Connect.cmd_MyLink1.Caption = My.Settings.MyLink1Caption
                MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Text = My.Settings.MyLink1Caption
                My.Settings.MyLink1Target = txtFavouriteTarget.Text
                My.Settings.MyLink1Enabled = cbxFavouriteEnabled.Checked

                ' The enabled check box drives both the command's dynamic-menu visibility and the
                ' task pane menu item's visibility.
                If cbxFavouriteEnabled.Checked Then
                    Connect.cmd_MyLink1.VisibleInDynamicMenu = True
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Visible = True
                Else
                    Connect.cmd_MyLink1.VisibleInDynamicMenu = False
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Visible = False
                End If

                ' Only one favourite can be the default. Checking it clears the other four, so if
                ' link 3 was the default and link 1 is saved with the box checked, only
                ' MyLink1Default stays True. Unchecking clears only this link, which can leave no
                ' default at all.
                My.Settings.MyLink1Default = cbDefaultFavourite.Checked
                If cbDefaultFavourite.Checked = True Then
                    My.Settings.MyLink2Default = False
                    My.Settings.MyLink3Default = False
                    My.Settings.MyLink4Default = False
                    My.Settings.MyLink5Default = False
                End If
                ' The external flag is stored even for types where its check box is disabled.
                My.Settings.MyLink1External = cbExternalBrowser.Checked

            Case 1

                My.Settings.MyLink2Caption = txtFavouriteCaption.Text
                ' Same steps as the first case, for link 2 and User2ToolStripMenuItem.
                Connect.cmd_MyLink2.Caption = My.Settings.MyLink2Caption
                MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Text = My.Settings.MyLink2Caption
                My.Settings.MyLink2Target = txtFavouriteTarget.Text
                My.Settings.MyLink2Enabled = cbxFavouriteEnabled.Checked

                If cbxFavouriteEnabled.Checked Then
                    Connect.cmd_MyLink2.VisibleInDynamicMenu = True
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Visible = True
                Else
                    Connect.cmd_MyLink2.VisibleInDynamicMenu = False
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Visible = False
                End If

                ' Setting link 2 as the default clears links 1, 3, 4 and 5.
                My.Settings.MyLink2Default = cbDefaultFavourite.Checked
                If cbDefaultFavourite.Checked = True Then
                    My.Settings.MyLink1Default = False
                    My.Settings.MyLink3Default = False
                    My.Settings.MyLink4Default = False
                    My.Settings.MyLink5Default = False
                End If
                My.Settings.MyLink2External = cbExternalBrowser.Checked

            Case 2

                My.Settings.MyLink3Caption = txtFavouriteCaption.Text
                ' Same steps for link 3 and User3ToolStripMenuItem.
                Connect.cmd_MyLink3.Caption = My.Settings.MyLink3Caption
                MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Text = My.Settings.MyLink3Caption
                My.Settings.MyLink3Target = txtFavouriteTarget.Text
                My.Settings.MyLink3Enabled = cbxFavouriteEnabled.Checked

                If cbxFavouriteEnabled.Checked Then
                    Connect.cmd_MyLink3.VisibleInDynamicMenu = True
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Visible = True
                Else
                    Connect.cmd_MyLink3.VisibleInDynamicMenu = False
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Visible = False
                End If

                ' Setting link 3 as the default clears links 1, 2, 4 and 5.
                My.Settings.MyLink3Default = cbDefaultFavourite.Checked
                If cbDefaultFavourite.Checked = True Then
                    My.Settings.MyLink1Default = False
                    My.Settings.MyLink2Default = False
                    My.Settings.MyLink4Default = False
                    My.Settings.MyLink5Default = False
                End If
                My.Settings.MyLink3External = cbExternalBrowser.Checked

            Case 3

                My.Settings.MyLink4Caption = txtFavouriteCaption.Text
                ' Same steps for link 4 and User4ToolStripMenuItem.
                Connect.cmd_MyLink4.Caption = My.Settings.MyLink4Caption
                MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Text = My.Settings.MyLink4Caption
                My.Settings.MyLink4Target = txtFavouriteTarget.Text
                My.Settings.MyLink4Enabled = cbxFavouriteEnabled.Checked

                If cbxFavouriteEnabled.Checked Then
                    Connect.cmd_MyLink4.VisibleInDynamicMenu = True
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Visible = True
                Else
                    Connect.cmd_MyLink4.VisibleInDynamicMenu = False
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Visible = False
                End If

                ' Setting link 4 as the default clears links 1, 2, 3 and 5.
                My.Settings.MyLink4Default = cbDefaultFavourite.Checked
                If cbDefaultFavourite.Checked = True Then
                    My.Settings.MyLink1Default = False
                    My.Settings.MyLink2Default = False
                    My.Settings.MyLink3Default = False
                    My.Settings.MyLink5Default = False
                End If
                My.Settings.MyLink4External = cbExternalBrowser.Checked

            Case 4

                My.Settings.MyLink5Caption = txtFavouriteCaption.Text
                ' Same steps for link 5 and User5ToolStripMenuItem.
                Connect.cmd_MyLink5.Caption = My.Settings.MyLink5Caption
                MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Text = My.Settings.MyLink5Caption
                My.Settings.MyLink5Target = txtFavouriteTarget.Text
                My.Settings.MyLink5Enabled = cbxFavouriteEnabled.Checked

                If cbxFavouriteEnabled.Checked Then
                    Connect.cmd_MyLink5.VisibleInDynamicMenu = True
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Visible = True
                Else
                    Connect.cmd_MyLink5.VisibleInDynamicMenu = False
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Visible = False
                End If

                ' Setting link 5 as the default clears links 1 to 4.
                My.Settings.MyLink5Default = cbDefaultFavourite.Checked
                If cbDefaultFavourite.Checked = True Then
                    My.Settings.MyLink1Default = False
                    My.Settings.MyLink2Default = False
                    My.Settings.MyLink3Default = False
                    My.Settings.MyLink4Default = False
                End If

                My.Settings.MyLink5External = cbExternalBrowser.Checked

        End Select

        ' The library-menu settings take the check boxes' current states, whichever favourite is
        ' selected.
        If cbShowBiggerplateMnu.Checked = True Then
            My.Settings.mnuBiggerplateEnabled = True
        ElseIf cbShowBiggerplateMnu.Checked = False Then
            My.Settings.mnuBiggerplateEnabled = False
        End If

        If cbShowMapsForThatMnu.Checked = True Then
            My.Settings.mnuMapsForThatEnabled = True
        ElseIf cbShowMapsForThatMnu.Checked = False Then
            My.Settings.mnuMapsForThatEnabled = False
        End If
        ' A single Save persists both the favourite changes and the library flags.
        My.Settings.Save()
      
        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns OK to
        ' the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Lets the user pick a custom icon. The image is loaded, shown in the preview, and its path is
    ''' stored in settings and on the Connect command straight away, then saved.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles _
       LinkLabel3.LinkClicked

        Dim opnDlg As New OpenFileDialog()

        ' The second filter pair allows any file. If the chosen file is not an image,
        ' Image.FromFile throws before any setting is written.
        opnDlg.Filter = "Image Files(*.BMP;*.JPG;*.GIF, *.PNG)|*.BMP;*.JPG;*.GIF;*.PNG|All files (*.*)|*.*"

        If (opnDlg.ShowDialog() = DialogResult.OK) Then

            Dim xFileName As String

            xFileName = opnDlg.FileName
            ' set the xIcon image
            ' and create the Bitmap
            _xImg = Image.FromFile(xFileName, True)
            'and show it in the PictureBox

            Select Case cboFavourite.SelectedIndex

                ' The preview is set only inside a case, so with no favourite selected the image
                ' is loaded but neither shown nor stored.
                Case 0
                    pbIcon.Image = _xImg
                    My.Settings.MyLink1Icon = xFileName
                    Connect.cmd_MyLink1.ImagePath = My.Settings.MyLink1Icon

                Case 1
                    pbIcon.Image = _xImg
                    My.Settings.MyLink2Icon = xFileName
                    Connect.cmd_MyLink2.ImagePath = My.Settings.MyLink2Icon

                Case 2
                    pbIcon.Image = _xImg
                    My.Settings.MyLink3Icon = xFileName
                    Connect.cmd_MyLink3.ImagePath = My.Settings.MyLink3Icon

                Case 3
                    pbIcon.Image = _xImg
                    My.Settings.MyLink4Icon = xFileName
                    Connect.cmd_MyLink4.ImagePath = My.Settings.MyLink4Icon

                Case 4
                    pbIcon.Image = _xImg
                    My.Settings.MyLink5Icon = xFileName
                    Connect.cmd_MyLink5.ImagePath = My.Settings.MyLink5Icon

            End Select
            ' Save runs even when no case matched, which then persists nothing new.
            My.Settings.Save()
        Else
            opnDlg.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user browse for a target file, with no filter. The path is stored in the selected
    ''' favourite's target setting and saved at once.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles _
        LinkLabel4.LinkClicked

        Dim opnDlg As New OpenFileDialog()

        If (opnDlg.ShowDialog() = DialogResult.OK) Then

            Dim xFileName As String
            xFileName = opnDlg.FileName
            ' The text box is filled as well, so a later btnUpdate writes the same path back
            ' instead of overwriting it with an older value.
            Select Case cboFavourite.SelectedIndex

                Case 0
                    My.Settings.MyLink1Target = xFileName
                    txtFavouriteTarget.Text = xFileName
                Case 1
                    My.Settings.MyLink2Target = xFileName
                    txtFavouriteTarget.Text = xFileName
                Case 2
                    My.Settings.MyLink3Target = xFileName
                    txtFavouriteTarget.Text = xFileName
                Case 3
                    My.Settings.MyLink4Target = xFileName
                    txtFavouriteTarget.Text = xFileName
                Case 4
                    My.Settings.MyLink5Target = xFileName
                    txtFavouriteTarget.Text = xFileName
            End Select

            ' As with the icon picker, saving happens here rather than waiting for btnUpdate.
            My.Settings.Save()
        Else
            opnDlg.Dispose()
        End If
    End Sub
End Class
End Namespace
