' Steps through the files of one folder that mdlProgramme.isValideFile accepts, returning the path
' a given offset away from the current file along with its 1-based position and the number of
' accepted files. After each lookup, VisualUpDown enables or disables the previous and next
' buttons and writes "position/count" into the info label. Changing Enabled raises the buttons'
' EnabledChanged handlers, which swap each button's image from swfilIcones.
Option Explicit On
Imports System.IO

Partial Public Class swffMain
    Inherits System.Windows.Forms.Form

    Public Function GetNextFile(ByVal stPathName As String, _
                                ByVal inDelta As Integer, _
                                ByRef inItem As Integer, _
                                ByRef inCount As Integer) As String
        ' A missing file returns "" before inItem, inCount or the buttons are touched.
        If Not System.IO.File.Exists(stPathName) Then
            Return ""
        End If
        Dim stPath As String = System.IO.Path.GetDirectoryName(stPathName)
        Dim clItems As New Collection
        Dim stReturn As String = ""
        Dim i As Integer
        If Not System.IO.Directory.Exists(stPath) Then
            Return ""
        End If
        For Each stFile As String In System.IO.Directory.GetFiles(stPath)
            If mdlProgramme.isValideFile(stFile) Then
                clItems.Add(stFile)
            End If
        Next
        ' inCount is always refreshed here, but inItem keeps the caller's value when no move is
        ' made.
        inCount = clItems.Count
        If inDelta < 0 Then
            For i = 1 To inCount
                ' The match ignores case, so "A.TXT" finds "a.txt".
                If clItems(i).ToUpper = stPathName.ToUpper Then
                    ' With the current file at position 3, a delta of -2 gives item 1, while -3
                    ' finds no file and returns "".
                    If i > -inDelta Then
                        inItem = i + inDelta
                        stReturn = CStr(clItems(inItem))
                        Exit For
                    End If
                End If
            Next
        ElseIf inDelta = 0 Then
            For i = 1 To inCount
                If clItems(i).ToUpper = stPathName.ToUpper Then
                    inItem = i
                    stReturn = CStr(clItems(inItem))
                    Exit For
                End If
            Next i
        ElseIf inDelta > 0 Then
            For i = 1 To inCount
                If clItems(i).ToUpper = stPathName.ToUpper Then
                    ' With 5 files and the current file at 4, a delta of 1 gives 5, while 2
                    ' returns "".
                    If i + inDelta <= inCount Then
                        inItem = i + inDelta
                        stReturn = CStr(clItems(inItem))
                        Exit For
                    End If
                End If
            Next
        End If
        ' This also runs when no move was made, so the buttons reflect the unchanged inItem.
        VisualUpDown(inItem, inCount)
        Return stReturn
    End Function

    Private Sub VisualUpDown(ByVal inItem As Integer, ByVal inCount As Integer)
        swfpbPrevious.Enabled = True
        swfpbNext.Enabled = True
        ' With a single file, both checks hold and both buttons are disabled.
        If inItem = 1 Then
            swfpbPrevious.Enabled = False
        End If
        If inItem = inCount Then
            swfpbNext.Enabled = False
        End If
        swflInfos.Text = inItem.ToString & "/" & inCount.ToString
    End Sub

    Private Sub swfpbPrevious_EnabledChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles swfpbPrevious.EnabledChanged
        If Not swfpbPrevious.Enabled Then
            swfpbPrevious.Image = swfilIcones.Images.Item(1)
        Else
            swfpbPrevious.Image = swfilIcones.Images.Item(2)
        End If
    End Sub

    Private Sub swfpbNext_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles swfpbNext.EnabledChanged
        If Not swfpbNext.Enabled Then
            swfpbNext.Image = swfilIcones.Images.Item(5)
        Else
            swfpbNext.Image = swfilIcones.Images.Item(6)
        End If
    End Sub

    Private Sub tpEdrawing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tpEdrawing.Click

    End Sub

End Class
