Imports System.Reflection

' The windows share one display and the settings, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh temporary folder of stand-in documents: a part with two configurations (the first with
''' a preview), an assembly that uses it and a missing bolt, and a drawing of two sheets.
''' </summary>
Public Class DocumentFolder
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Part, Assembly, Drawing As String

    Public Sub New()
        Directory.CreateDirectory(Folder)
        Using oPreview As New Bitmap(20, 10)
            oPreview.Save(Path.Combine(Folder, "bracket.bmp"))
        End Using
        Part = Add("bracket.SLDPRT", <Document Version="3100" Author="Ann" Title="Bracket" HyperLinks="1">
                                         <Property Name="Description" Type="Text" Value="Bracket"/>
                                         <Configuration Name="Default" Active="True" Bodies="1" Volume="0.002" Area="0.15" Mass="15.7" Preview="bracket.bmp">
                                             <Property Name="PartNo" Type="Number" Value="12"/>
                                         </Configuration>
                                         <Configuration Name="Long" Bodies="2"/>
                                     </Document>)
        Assembly = Add("frame.SLDASM", <Document Version="9999" SmartComponent="True">
                                           <Configuration Name="Default" Volume="0.004" Area="0.3" Mass="31.4"/>
                                           <Reference Path="bracket.SLDPRT"/>
                                           <Reference Path="bolt.SLDPRT"/>
                                       </Document>)
        Drawing = Add("frame.SLDDRW", <Document Detached="True">
                                          <Sheet Name="Sheet1"/>
                                          <Sheet Name="Sheet2"/>
                                          <Reference Path="frame.SLDASM"/>
                                      </Document>)
    End Sub

    Public Function Add(ByVal stName As String, ByVal oDocument As XElement) As String
        Dim stPath As String = Path.Combine(Folder, stName)
        Directory.CreateDirectory(Path.GetDirectoryName(stPath))
        oDocument.Save(stPath)
        Return stPath
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class

Public Module Fixtures
    Private oWaitingTimers As New List(Of Timer)

    ''' <summary>The name that the program's settings are kept under (Application.ProductName there).</summary>
    Public ReadOnly stAppName As String = GetType(swffMain).Assembly.GetCustomAttribute(Of AssemblyProductAttribute)().Product

    ''' <summary>
    ''' The main window, shown as main shows it with the Pictures beside the tests, on the tab inTab,
    ''' with stPath opened as an entry of the recent list opens it.
    ''' </summary>
    Public Function OpenMainWindow(Optional ByVal stPath As String = Nothing, Optional ByVal inTab As Integer = -1) As swffMain
        ' A dialog that an earlier test awaited in vain is not this test's.
        oWaitingTimers.ForEach(Sub(oTimer) oTimer.Stop())
        oWaitingTimers.Clear()
        stFolderPictures = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pictures")
        Dim oForm As New swffMain
        oForm.Show()
        If inTab >= 0 Then oForm.swftcTabs.SelectedIndex = inTab
        Application.DoEvents()
        If Not stPath Is Nothing Then AddFileToList(oForm.swfcbAddress, stPath)
        Return oForm
    End Function

    ''' <summary>Raises a control's event as a user's act does, through its On... method.</summary>
    Public Sub Raise(ByVal oControl As Control, ByVal stEvent As String, Optional ByVal e As EventArgs = Nothing)
        oControl.GetType().GetMethod("On" & stEvent, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {If(e, EventArgs.Empty).GetType()}, Nothing) _
            .Invoke(oControl, {If(e, EventArgs.Empty)})
    End Sub

    Public Function Rows(ByVal oListView As ListView) As String()
        Return oListView.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function

    Public Function Items(ByVal oComboBox As ComboBox) As String()
        Return oComboBox.Items.Cast(Of Object)().Select(Function(o) CStr(o)).ToArray()
    End Function

    ''' <summary>
    ''' Hands the next modal window that the code under test opens to oAnswer, which closes it.
    ''' </summary>
    Public Sub WhenDialogOpens(ByVal oAnswer As Action(Of Form))
        Dim oTimer As New Timer()
        oTimer.Interval = 50
        oWaitingTimers.Add(oTimer)
        AddHandler oTimer.Tick, Sub()
                                    For Each oForm As Form In Application.OpenForms
                                        If oForm.Modal Then
                                            oTimer.Stop()
                                            oAnswer(oForm)
                                            Exit For
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Clicks the button of that text in a message box.</summary>
    Public Sub Press(ByVal oForm As Form, ByVal stButton As String)
        For Each oButton As Button In oForm.Controls.OfType(Of Button)()
            If oButton.Text = stButton Then oButton.PerformClick()
        Next
    End Sub

    ''' <summary>The text of Mono's message box.</summary>
    Public Function MessageOf(ByVal oForm As Form) As String
        Return CStr(oForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oForm))
    End Function
End Module
