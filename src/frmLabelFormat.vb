' A dialog that keeps a shared list of label format files, clsGlobal.g_objFormatArr, in step with
' a list box. On load it fills the box from the shared list and shows the file name of the last
' chosen format path. Add and Remove change both the box and the shared list. Select stores the
' chosen entry's path globally and in the app settings, then closes with OK. On closing, every
' path still in the shared list is saved back as one comma-joined setting.
#Region "Imports statements"

Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.Misc


#End Region

Public Class frmLabelFormat

#Region "Private Variable"

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The flag only enables or disables the Select button; Add, Remove and Exit stay available
    ''' either way.
    ''' </summary>
    Public Sub New(ByVal blnIsPrinting As Boolean)

        ' This method call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If blnIsPrinting Then
            Me.ubtnSelect.Enabled = True
        Else
            Me.ubtnSelect.Enabled = False
        End If

    End Sub

#End Region

#Region "Private Sub Routines"


    Private Sub frmLabelFormat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InitLabelFormatList()

    End Sub

    ''' <summary>
    ''' Adds each shared entry's Name to the box in list order. It then splits the last selected
    ''' path on backslashes, or on forward slashes if there were no backslashes. It shows the last
    ''' part only when the split gave at least two parts: "C:\Labels\box.btw" gives three parts and
    ''' shows "box.btw", while a bare "box.btw" leaves the label unchanged.
    ''' </summary>
    Private Sub InitLabelFormatList()
        Dim objlabelInfo As clsLabelFormat
        Dim strArr() As String = Nothing
        Try
            For i As Integer = 0 To clsGlobal.g_objFormatArr.Count - 1

                objlabelInfo = CType(clsGlobal.g_objFormatArr.Item(i), clsLabelFormat)
                '
                'Display the Label Format item on a listbox
                '
                Me.lstBxLabelFormat.BeginUpdate()
                Me.lstBxLabelFormat.Items.Add(objlabelInfo.Name)

                Me.lstBxLabelFormat.EndUpdate()
                Me.lstBxLabelFormat.Refresh()
            Next
            If Not (clsGlobal.g_strLabelFormatPath Is Nothing) Then
                'Get the last select Data File name
                strArr = clsGlobal.g_strLabelFormatPath.Split("\"c)
                If strArr.Length < 2 Then
                    strArr = clsGlobal.g_strLabelFormatPath.Split("/"c)
                End If

                If strArr.Length > 1 Then
                    Me.ulblLastSelect.Text = strArr(strArr.Length - 1)
                End If
            End If


        Catch ex As Exception
            ' Errors are only logged, so the box may be left partly filled.
            clsUtility.WriteToLogFile("InitLabelFormatList", ex.Message)
        End Try
    End Sub

#Region "Add and RemoveLabel format"

    ''' <summary>
    ''' The chosen file is opened only to check that a stream can be had, and Finally closes it
    ''' whether or not the add succeeds. The box gets SafeFileName (the name without its folder),
    ''' while the new entry is built from both the full path and that name.
    ''' </summary>
    Private Sub AddLabelFormat()
        Dim dlgAddLabelFormat As OpenFileDialog
        Dim objLabelFormat As clsLabelFormat
        Dim streamFileRead As System.IO.Stream = Nothing

        Try
            dlgAddLabelFormat = New OpenFileDialog()

            dlgAddLabelFormat.Filter = "Bartender Format files (*.btw)|*.btw|All files (*.*)|*.*"
            dlgAddLabelFormat.FilterIndex = 1
            dlgAddLabelFormat.RestoreDirectory = False

            If dlgAddLabelFormat.ShowDialog() = Windows.Forms.DialogResult.OK Then
                streamFileRead = dlgAddLabelFormat.OpenFile()
                If Not (streamFileRead Is Nothing) Then
                    objLabelFormat = New clsLabelFormat(dlgAddLabelFormat.FileName, dlgAddLabelFormat.SafeFileName)
                    '
                    'Add the data file path on the listbox
                    '
                    Me.lstBxLabelFormat.BeginUpdate()
                    Me.lstBxLabelFormat.Items.Add(dlgAddLabelFormat.SafeFileName)
                    Me.lstBxLabelFormat.EndUpdate()
                    Me.lstBxLabelFormat.Refresh()

                    clsGlobal.g_objFormatArr.Add(objLabelFormat)

                End If
            End If

        Catch ex As Exception
            clsUtility.WriteToLogFile("SelectLabelFormat", ex.Message)
        Finally
            If Not (streamFileRead Is Nothing) Then
                streamFileRead.Close()
            End If
        End Try
    End Sub

    Private Sub ubtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnAdd.Click

        AddLabelFormat()

    End Sub

    Private Sub ubtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnRemove.Click

        Try
            If lstBxLabelFormat.SelectedItems.Count > 0 Then
                For i As Integer = 0 To clsGlobal.g_objFormatArr.Count - 1
                    ' Finds the first shared entry whose Name equals the selected text and removes
                    ' it from both lists. Selection then moves to the same index, or to the one
                    ' before it when the removed item was last. For example, removing index 2 of
                    ' three items leaves two, so index 1 is selected. The index used here is the
                    ' entry's position in the shared list.
                    If (CType(clsGlobal.g_objFormatArr.Item(i), clsLabelFormat)).Name.Equals(Me.lstBxLabelFormat.SelectedItem.ToString()) Then
                        clsGlobal.g_objFormatArr.RemoveAt(i)
                        Me.lstBxLabelFormat.Items.Remove(lstBxLabelFormat.SelectedItem)
                        If (Me.lstBxLabelFormat.Items.Count > 0) Then
                            If Me.lstBxLabelFormat.Items.Count > i Then
                                Me.lstBxLabelFormat.SelectedIndex = i
                            Else
                                Me.lstBxLabelFormat.SelectedIndex = i - 1
                            End If

                        End If

                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            clsUtility.WriteToLogFile("RemoveLabelFormat", ex.Message)
        End Try
    End Sub

#End Region

    Private Sub ubtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnSelect.Click

        Try
            ' On a match, the entry's Path becomes the global current format and is written to the
            ' CurrentLabelFormat setting before closing with OK. If no Name matches, the loop ends
            ' and DialogResult is set to No.
            If Me.lstBxLabelFormat.SelectedIndex > -1 Then
                For i As Integer = 0 To clsGlobal.g_objFormatArr.Count - 1
                    If (CType(clsGlobal.g_objFormatArr.Item(i), clsLabelFormat)).Name.Equals(lstBxLabelFormat.SelectedItem.ToString()) Then
                        clsGlobal.g_strLabelFormatPath = CType(clsGlobal.g_objFormatArr.Item(i), clsLabelFormat).Path
                        clsAppconfigSettings.WriteSetting("CurrentLabelFormat", clsGlobal.g_strLabelFormatPath)


                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()

                        Exit Sub
                    End If
                Next

            Else
                ' With nothing selected, the user is told so and the dialog stays as it is.
                MsgBox("You haven't selected Label Format", MsgBoxStyle.Information, "Label Printing")
                Exit Sub
            End If
            Me.DialogResult = Windows.Forms.DialogResult.No
        Catch ex As Exception
            clsUtility.WriteToLogFile("SelectFormat", ex.Message, ex.StackTrace)
        End Try
    End Sub

    Private Sub frmLabelFormat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs however the form closes, including through Exit and Select.
        Dim strPaths As String = ""
        Try
            If clsGlobal.g_objFormatArr.Count = 0 Then
                ' An empty list removes the setting rather than writing an empty value.
                clsAppconfigSettings.RemoveSetting("LabelFormatList")
            Else
                For i As Integer = 0 To clsGlobal.g_objFormatArr.Count - 1
                    strPaths = strPaths & CType(clsGlobal.g_objFormatArr(i), clsLabelFormat).Path & ","
                Next

                If strPaths.Length > 0 Then
                    ' Each path was followed by a comma, so the last character is dropped:
                    ' "a.btw,b.btw," becomes "a.btw,b.btw".
                    strPaths = strPaths.Substring(0, strPaths.Length - 1)
                    clsAppconfigSettings.WriteSetting("LabelFormatList", strPaths)
                End If

            End If

        Catch ex As Exception
            clsUtility.WriteToLogFile("LabelFormatFormClosing", ex.Message)
        End Try

    End Sub

    Private Sub ubtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ubtnExit.Click
        ' Exit always returns No, whatever was added or removed; those list changes are still
        ' saved on closing.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

#End Region

End Class
