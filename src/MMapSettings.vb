' Keeps per-user registry state for the add-in: which host task panes are shown, and a short list
' of spreadsheet file entries. The module constructor opens both keys for writing;
' CreateTaskPaneRegistryKeys stores each pane's visibility as 1 or 0, and InitializeTaskPanes
' later applies those stored flags back to the panes.
Imports Microsoft.Win32

Module MMapSettings

    Public oKeyTaskPanes As RegistryKey
    Private oKeyExcelFileList As RegistryKey

    ''' <summary>
    ''' Runs once, before any member of the module is first used, and both keys then stay open for
    ''' the life of the module.
    ''' </summary>
    Sub New()

        oKeyTaskPanes = Registry.CurrentUser.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\TaskPaneDisplay", True)
        oKeyExcelFileList = Registry.CurrentUser.OpenSubKey("Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)

    End Sub

    Sub CreateTaskPaneRegistryKeys()

        For Each o As Mindjet.MindManager.Interop.TaskPane In Connect.OMapMm.TaskPanes

            Try
                ' Only panes without a stored value are written, so a choice saved earlier is
                ' never overwritten by the current state.
                If oKeyTaskPanes.GetValue(o.TabCaption) Is Nothing Then
                    If o.GetTabVisible Then
                        oKeyTaskPanes.SetValue(o.TabCaption, 1, RegistryValueKind.DWord)
                    Else
                        oKeyTaskPanes.SetValue(o.TabCaption, 0, RegistryValueKind.DWord)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Next

    End Sub

    Sub InitializeTaskPanes()

        For Each tp As Mindjet.MindManager.Interop.TaskPane In Connect.OMapMm.TaskPanes

            If oKeyTaskPanes.GetValue(tp.TabCaption) IsNot Nothing Then
                ' A missing value, or any number other than 0 or 1, leaves the pane as it is.
                If CInt(oKeyTaskPanes.GetValue(tp.TabCaption)) = 1 Then
                    tp.TabVisible = True
                ElseIf CInt(oKeyTaskPanes.GetValue(tp.TabCaption)) = 0 Then
                    tp.TabVisible = False
                End If
            End If

        Next

    End Sub
    Public Sub CreateExcelPropertyFileListRegistryKeys(ByVal strRegistryKey As String, ByVal strRegistryValue As String)

        Dim bolPropertyExists As Boolean = False

        For Each s As String In oKeyExcelFileList.GetValueNames()
            If s = strRegistryKey Then
                bolPropertyExists = True
                Exit For
            End If
        Next s

        ' A name that already exists returns here, so its stored value is not updated.
        If bolPropertyExists = True Then Exit Sub

        ' Caps the list: with 11 values stored, the first name GetValueNames returns is deleted
        ' and the new entry added, leaving 11.
        If oKeyExcelFileList.ValueCount > 10 Then
            For Each s As String In oKeyExcelFileList.GetValueNames
                oKeyExcelFileList.DeleteValue(s)
                Exit For
            Next s

            oKeyExcelFileList.SetValue(strRegistryKey, strRegistryValue, RegistryValueKind.String)
        Else
            oKeyExcelFileList.SetValue(strRegistryKey, strRegistryValue, RegistryValueKind.String)
        End If

    End Sub

End Module
