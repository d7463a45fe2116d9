Imports System.Reflection
Imports System.Xml

Module mdlTraduction
    ''' <summary>
    ''' The texts of NLSViewer.xml: one Text element a key, with its French and English text in the
    ''' attributes FR and EN.
    ''' </summary>
    Public xmlNLSDoc As New XmlDocument
    Public stLangue As String = IIf(Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "fr", "FR", "EN")

    ''' <summary>
    ''' The key's text in stLangue, or Nothing when NLSViewer.xml lacks it. The texts are read here
    ''' when no form has loaded them yet, as for main's message.
    ''' </summary>
    Public Function Traduction(ByVal stKey As String) As String
        If xmlNLSDoc.DocumentElement Is Nothing Then
            xmlNLSDoc.Load(Assembly.GetExecutingAssembly().GetManifestResourceStream("Tools.NLSViewer.xml"))
        End If
        Dim oNode As XmlNode = xmlNLSDoc.DocumentElement.SelectSingleNode("Text[@Key='" & stKey & "']/@" & stLangue)
        If oNode Is Nothing Then Return Nothing
        Return oNode.Value
    End Function

    ''' <summary>
    ''' Gives the form's title and all its controls, tab pages, column headers and menu items the
    ''' texts of the keys form.name.Text and form.name.ToolTip.
    ''' A name without a key keeps its designer text.
    ''' </summary>
    Public Sub TraductionsForm(ByVal oForm As Form, ByVal oControl As Control, ByVal oToolTip As ToolTip)
        Dim stText As String = Traduction(oForm.Name & ".Text")
        If Not stText Is Nothing Then oForm.Text = stText
        ' The designer's fields carry the names, which column headers and menu items don't hold.
        For Each oProperty As PropertyInfo In oForm.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If oProperty.GetIndexParameters().Length = 0 Then
                TraduitObjet(oForm.Name & "." & oProperty.Name, oProperty.GetValue(oForm, Nothing), oToolTip)
            End If
        Next
    End Sub

    Private Sub TraduitObjet(ByVal stName As String, ByVal oObjet As Object, ByVal oToolTip As ToolTip)
        Dim stText As String = Traduction(stName & ".Text")
        If Not stText Is Nothing Then oObjet.Text = stText
        stText = Traduction(stName & ".ToolTip")
        If Not stText Is Nothing And Not oToolTip Is Nothing Then oToolTip.SetToolTip(oObjet, stText)
    End Sub
End Module
