Imports System.Diagnostics

Module mdlStandard
    ''' <summary>
    ''' Restores the place, size and state that SaveFormState kept for this form; a form never saved
    ''' keeps its own.
    ''' </summary>
    Public Sub GetFormState(ByVal oForm As Form)
        Dim stAppName As String = Application.ProductName
        oForm.Left = CInt(GetSetting(stAppName, oForm.Name, "Left", CStr(oForm.Left)))
        oForm.Top = CInt(GetSetting(stAppName, oForm.Name, "Top", CStr(oForm.Top)))
        oForm.Width = CInt(GetSetting(stAppName, oForm.Name, "Width", CStr(oForm.Width)))
        oForm.Height = CInt(GetSetting(stAppName, oForm.Name, "Height", CStr(oForm.Height)))
        oForm.WindowState = CType(CInt(GetSetting(stAppName, oForm.Name, "WindowState", CStr(CInt(oForm.WindowState)))), FormWindowState)
    End Sub

    ''' <summary>
    ''' Keeps the form's state, and its place and size while it is neither maximised nor minimised;
    ''' a minimised form comes back as a normal one.
    ''' </summary>
    Public Sub SaveFormState(ByVal oForm As Form)
        Dim stAppName As String = Application.ProductName
        If oForm.WindowState = FormWindowState.Normal Then
            SaveSetting(stAppName, oForm.Name, "Left", CStr(oForm.Left))
            SaveSetting(stAppName, oForm.Name, "Top", CStr(oForm.Top))
            SaveSetting(stAppName, oForm.Name, "Width", CStr(oForm.Width))
            SaveSetting(stAppName, oForm.Name, "Height", CStr(oForm.Height))
        End If
        SaveSetting(stAppName, oForm.Name, "WindowState", CStr(CInt(IIf(oForm.WindowState = FormWindowState.Minimized, FormWindowState.Normal, oForm.WindowState))))
    End Sub

    ''' <summary>
    ''' Starts the program stCommande, found on the PATH, with stArguments, and waits for its end
    ''' when blAttendre is set.
    ''' </summary>
    Public Sub CommandeExecute(ByVal stCommande As String, ByVal stArguments As String, ByVal blAttendre As Boolean)
        Dim oInfo As New ProcessStartInfo(stCommande, stArguments)
        oInfo.UseShellExecute = False
        Dim oProcess As Process = Process.Start(oInfo)
        If blAttendre Then oProcess.WaitForExit()
    End Sub
End Module
