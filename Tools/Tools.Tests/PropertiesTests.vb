''' <summary>The properties tab.</summary>
Public Class PropertiesTests
    ''' <summary>
    ''' Reads the properties back from the file into a throwaway ListView, so the assertions check
    ''' what was saved rather than what the form shows.
    ''' </summary>
    Private Shared Function SavedRows(ByVal stPath As String, ByVal stConfiguration As String) As String()
        Dim oList As New ListView
        GetListProperties(oList, stPath, stConfiguration)
        Return Rows(oList)
    End Function

    ''' <summary>
    ''' Arms a handler for the next property dialog; name and type are set only where the dialog has
    ''' left those fields enabled, then the given button is pressed.
    ''' </summary>
    Private Shared Sub Answer(ByVal stName As String, ByVal inType As Integer, ByVal stValue As String, ByVal stButton As String)
        WhenDialogOpens(Sub(oForm)
                            Dim oDialog As swffProperty = CType(oForm, swffProperty)
                            If oDialog.swftbName.Enabled Then oDialog.swftbName.Text = stName
                            If oDialog.swfcbType.Enabled Then oDialog.swfcbType.SelectedIndex = inType
                            oDialog.swftbValue.Text = stValue
                            Press(oDialog, stButton)
                        End Sub)
    End Sub

    <Fact>
    Public Sub TheListShowsTheDocumentsOrTheChosenConfigurationsProperties()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part)
            ' Each row joins name, type, value and evaluated value with bars; the document-level
            ' entry is selected first and shows the Description property.
            Assert.Equal({"Description|Text|Bracket|Bracket"}, Rows(oForm.swflvProperties))
            oForm.swfcbListConfigurations.SelectedIndex = 1
            ' Index 1 is the Default configuration, whose PartNo property has a number type.
            Assert.Equal({"PartNo|Nombre|12|12"}, Rows(oForm.swflvProperties))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AddModifyAndDeleteAreWrittenToTheFile()
        Using oDocs As New DocumentFolder
            ' English is set because the delete confirmation text further down is compared
            ' literally.
            stLangue = "EN"
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 2)
            ' Type index 2 gives a property listed with the Nombre type in the saved rows.
            Answer("Rev", 2, "3", "OK")
            oForm.swfbPropertyAdd.PerformClick()
            ' The property is added at document level, which SavedRows reads through the msg45
            ' entry name.
            Assert.Equal({"Description|Text|Bracket|Bracket", "Rev|Nombre|3|3"}, SavedRows(oDocs.Part, Traduction("msg45")))

            ' With no row selected, modify and delete stay disabled; selecting a row enables both.
            Assert.False(oForm.swfbPropertyModify.Enabled Or oForm.swfbPropertySuppress.Enabled)
            oForm.swflvProperties.Items(1).Selected = True
            Assert.True(oForm.swfbPropertyModify.Enabled And oForm.swfbPropertySuppress.Enabled)
            ' The empty name and type index 0 apply only if the dialog leaves those fields
            ' enabled; the value 4 replaces 3.
            Answer("", 0, "4", "OK")
            oForm.swfbPropertyModify.PerformClick()
            Assert.Equal("Rev|Nombre|4|4", SavedRows(oDocs.Part, Traduction("msg45"))(1))

            Dim stQuestion As String = Nothing
            ' With two rows selected the confirmation counts them, and answering Yes removes both
            ' from the file.
            oForm.swflvProperties.Items(0).Selected = True
            oForm.swflvProperties.Items(1).Selected = True
            WhenDialogOpens(Sub(oBox)
                                stQuestion = MessageOf(oBox)
                                Press(oBox, "Yes")
                            End Sub)
            oForm.swfbPropertySuppress.PerformClick()
            Assert.Equal("Delete these 2 properties?", stQuestion)
            Assert.Empty(SavedRows(oDocs.Part, Traduction("msg45")))
            ' Once the rows are gone nothing is selected, so delete is disabled again.
            Assert.False(oForm.swfbPropertySuppress.Enabled)
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CancelAndNoWriteNothing()
        Using oDocs As New DocumentFolder
            ' The file's exact text is kept to show that neither the cancelled add nor the refused
            ' delete wrote to it.
            Dim stBefore As String = File.ReadAllText(oDocs.Part)
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 2)
            ' The cancel button is found by its translated text, since Press matches buttons by
            ' their text.
            Answer("Rev", 0, "3", Traduction("swffProperty.swfbCancel.Text"))
            oForm.swfbPropertyAdd.PerformClick()
            oForm.swflvProperties.Items(0).Selected = True
            ' Answering No to the delete question must leave the property in place.
            WhenDialogOpens(Sub(oBox) Press(oBox, "No"))
            oForm.swfbPropertySuppress.PerformClick()
            Assert.Equal(stBefore, File.ReadAllText(oDocs.Part))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PasteModifyAndDeleteLeaveADocumentThatNoLongerOpens()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 2)
            ' Rows are selected and copied while the file is still readable, then the file is
            ' overwritten with text that no longer opens as a document.
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.A Or Keys.Control))
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.C Or Keys.Control))
            File.WriteAllText(oDocs.Part, "not a document")
            ' Paste, modify and delete each meet a document that fails to open, and the file must
            ' keep the same text.
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.V Or Keys.Control))
            Answer("", 0, "4", "OK")
            oForm.swfbPropertyModify.PerformClick()
            WhenDialogOpens(Sub(oBox) Press(oBox, "Yes"))
            oForm.swfbPropertySuppress.PerformClick()
            Assert.Equal("not a document", File.ReadAllText(oDocs.Part))
            oForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CopyAndPasteCarryPropertiesToAConfiguration()
        Using oDocs As New DocumentFolder
            Dim oForm As swffMain = OpenMainWindow(oDocs.Part, 2)
            ' Ctrl+A then Ctrl+C puts every document-level row on the clipboard as tab-separated
            ' lines.
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.A Or Keys.Control))
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.C Or Keys.Control))
            ' Index 2 is the Long configuration, which has no properties of its own before the
            ' paste.
            oForm.swfcbListConfigurations.SelectedIndex = 2
            Raise(oForm.swflvProperties, "KeyDown", New KeyEventArgs(Keys.V Or Keys.Control))
            ' The pasted row goes to the chosen configuration and shows as Text, because the paste
            ' adds each property with the text type.
            Assert.Equal({"Description|Text|Bracket|Bracket"}, SavedRows(oDocs.Part, "Long"))
            oForm.Close()
        End Using
    End Sub
End Class
