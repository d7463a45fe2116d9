Imports SwDocumentMgr
Imports System.IO

Module mdlSolidWorksDM
    ''' <summary>
    ''' The Document Manager, or Nothing when it can't be made, which main refuses.
    ''' </summary>
    Public swDataManager As SwDMApplication = CreateDocumentManager()

    Private Function CreateDocumentManager() As SwDMApplication
        Try
            Return CreateObject("SwDocumentMgr.SwDMApplication")
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The document, or Nothing for an unknown type, a missing file or a failed open; never throws,
    ''' as the tabs call it with an empty address at start.
    ''' </summary>
    Public Function GetDocument(ByVal stPath As String, ByVal blReadOnly As Boolean) As SwDMDocument8
        Dim status As SwDmDocumentOpenError
        Try
            Dim docType As SwDmDocumentType = GetDocumentTypeByName(stPath)
            If docType = SwDmDocumentType.swDmDocumentUnknown Or Not File.Exists(stPath) Then Return Nothing
            Return swDataManager.GetDocument(stPath, docType, blReadOnly, status)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The type by the extension, the eDrawings files' under the type of their source.
    ''' </summary>
    Public Function GetDocumentTypeByName(ByVal stPath As String) As SwDmDocumentType
        Select Case Path.GetExtension(stPath).ToUpper
            Case ".SLDPRT", ".PRTDOT", ".SLDLFP", ".EPRT" : Return SwDmDocumentType.swDmDocumentPart
            Case ".SLDASM", ".ASMDOT", ".EASM" : Return SwDmDocumentType.swDmDocumentAssembly
            Case ".SLDDRW", ".DRWDOT", ".EDRW" : Return SwDmDocumentType.swDmDocumentDrawing
            Case Else : Return SwDmDocumentType.swDmDocumentUnknown
        End Select
    End Function

    ''' <summary>
    ''' The release that wrote a file of this version number, or the number when it is unknown.
    ''' </summary>
    Public Function GetVersionName(ByVal inVersion As Integer) As String
        Select Case inVersion
            Case 2200 : Return "SolidWorks 2003"
            Case 2500 : Return "SolidWorks 2004"
            Case 2800 : Return "SolidWorks 2005"
            Case 3100 : Return "SolidWorks 2006"
            Case 3400 : Return "SolidWorks 2007"
            Case 3800 : Return "SolidWorks 2008"
            Case Else : Return inVersion.ToString
        End Select
    End Function
End Module
