Imports System.Math
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography
Partial Public Class PressureForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports tester data from fileName and merges it into the XML document at calvetoFilePath. A
    ''' line-based text file is first rebuilt as XML. Any other file is loaded as XML directly. Each
    ''' pressurebalance in the result is matched against existing testers by model and sn, and
    ''' certDate decides whether to replace, keep both, or mark one as OBSOLETE. Returns True when
    ''' at least one tester was added or replaced. Returns False when the user cancels or the file
    ''' cannot be parsed, and the merged document is then not saved.
    ''' </summary>
    Function ImportCALVETOFile(ByVal fileName As String, ByVal showPrompts As Boolean) As Boolean
        ' Each entry names the element built from the next line of a piston block, in file order.
        ' A "skip" entry still reads one line, so the positions of the other fields depend on it.
        Dim fileFormat() As String = {"manufacturer", "model", "sn", "desgrav", "skip", "range", "pistsn", "A0", "skip", _
        "mass", "skip", "dist", "skip", "skip", "pfactor", "certNo", "certDate", "specPerc", _
        "specPress", "reference", "tcoeff", "fluid", "fluden"}
        ' The "alphanum" line makes no element. Its text only decides whether weight IDs are kept
        ' or replaced by a running number.
        Dim weightSetFormat() As String = {"skip", "wsname", "hasadaptor", "convFactor", "units", "minP", "maxP", "alphanum", "skip"}
        ' Each weight takes four consecutive lines in this order.
        Dim weightFormat() As String = {"ID", "Pressure", "Mass", "MassU"}
        Dim fileOpen As Boolean = False
        Dim stream As Stream = Nothing
        Try
            Dim reader As System.IO.StreamReader = New StreamReader(fileName)
            ' The base stream is kept outside the Try so the Finally block can close it on every
            ' exit path.
            stream = reader.BaseStream
            Dim nxml As XmlDocument = New XmlDocument
            Dim rootNode As XmlNode = nxml.CreateElement("aplxdata")
            Dim pbNode As XmlNode = nxml.CreateElement("pressurebalance")
            Dim desgravNode As XmlNode = nxml.CreateElement("desgrav")
            nxml.AppendChild(rootNode)
            rootNode.AppendChild(pbNode)
            ' The existing tester document is loaded up front, because it is the target that new
            ' and updated testers are merged into.
            Dim currentFile As XDocument = XDocument.Load(calvetoFilePath)
            Dim lineEntry As String
            lineEntry = reader.ReadLine
            Dim tempDoc As XDocument
            ' A first line containing "Piston" (any case) selects the text format. Anything else
            ' is treated as an XML file.
            If InStr(lineEntry, "Piston", CompareMethod.Text) > 0 Then
                ' Each pass reads one piston block. The loop stops at the "No More Pistons"
                ' sentinel or at any line without "Piston".
                Do While (InStr(lineEntry, "Piston", CompareMethod.Text) > 0) And (lineEntry <> "No More Pistons")
                    Dim pistonNode As XmlNode = nxml.CreateElement("piston")
                    Dim rangeNode As XmlNode = nxml.CreateElement("range")
                    Dim HashCode As XmlNode = nxml.CreateElement("HashCode")
                    Dim accuracy As XmlNode = nxml.CreateElement("accuracy")

                    rangeNode.AppendChild(accuracy)
                    pistonNode.AppendChild(HashCode)
                    pistonNode.AppendChild(rangeNode)
                    pbNode.AppendChild(pistonNode)
                    ' This defaults to "False" and becomes "True" only when the range name
                    ' contains "vac" in any case.
                    Dim canDoVacuum As XmlNode = nxml.CreateElement("canDoVacuum")
                    canDoVacuum.InnerText = "False"
                    rangeNode.AppendChild(canDoVacuum)
                    For Each val As String In fileFormat
                        If val <> "skip" Then
                            Dim xNode As XmlNode = nxml.CreateElement(val)
                            xNode.InnerText = reader.ReadLine
                            ' These fields describe one range and go under its range element.
                            ' Everything else goes to the accuracy element or to the shared
                            ' pressurebalance element.
                            If xNode.Name = "range" Or xNode.Name = "desgrav" Or xNode.Name = "pistsn" Or xNode.Name = "A0" Or _
                            xNode.Name = "A0U" Or xNode.Name = "pfactor" Or xNode.Name = "reference" Or xNode.Name = "tcoeff" Or _
                            xNode.Name = "dist" Or xNode.Name = "distU" Or xNode.Name = "mass" Or xNode.Name = "massU" Then
                                If xNode.Name = "pistsn" Then
                                    Dim snNode As XmlNode = nxml.CreateElement("sn")
                                    snNode.InnerText = xNode.InnerText
                                    rangeNode.AppendChild(snNode)
                                ElseIf xNode.Name = "range" Then
                                    Dim rName As XmlAttribute = nxml.CreateAttribute("name")
                                    rName.Value = xNode.InnerText
                                    If InStr(LCase(xNode.InnerText), "vac") > 0 Then
                                        canDoVacuum.InnerText = "True"
                                    End If
                                    rangeNode.Attributes.Append(rName)
                                ElseIf xNode.Name = "desgrav" Then
                                    ' The last piston's desgrav text stays in desgravNode and is
                                    ' copied into every weight set later.
                                    desgravNode.InnerText = xNode.InnerText
                                    rangeNode.AppendChild(xNode)
                                ElseIf xNode.Name = "A0U" Or xNode.Name = "distU" Or xNode.Name = "massU" Then
                                    xNode.InnerText = xNode.InnerText * 2 'A0U and distU from the original program are in piston diameters.
                                    rangeNode.AppendChild(xNode)
                                Else
                                    rangeNode.AppendChild(xNode)
                                End If
                            ElseIf xNode.Name = "specPerc" Or xNode.Name = "specPress" Then
                                accuracy.AppendChild(xNode)
                            ElseIf pbNode.Item(xNode.Name) Is Nothing Then
                                If xNode.Name = "certDate" Then
                                    Dim outStr As String
                                    ' The result keeps characters 2 to 11 and swaps the first two
                                    ' fields. For example, "ab/cd/efgh" becomes "cd/ab/efgh".
                                    xNode.InnerText = Mid(xNode.InnerText, 2, 10)
                                    Dim Y As String = Mid(xNode.InnerText, 1, 2)
                                    Dim D As String = Mid(xNode.InnerText, 4, 2)
                                    Dim M As String = Mid(xNode.InnerText, 7, 4)
                                    outStr = D & "/" & Y & "/" & M
                                    xNode.InnerText = outStr
                                    pbNode.AppendChild(xNode)
                                Else
                                    pbNode.AppendChild(xNode)
                                End If
                            End If
                        Else
                            ' The skipped line is read into lineEntry only to advance the reader.
                            ' The next header read overwrites it.
                            lineEntry = reader.ReadLine
                        End If
                    Next val

                    ' Both A0 and dist must have been read in this block. Otherwise the indexer
                    ' returns Nothing and InnerText throws, which the outer Catch reports.
                    HashCode.InnerText = Module1.MakeDesHash(rangeNode("A0").InnerText & rangeNode("dist").InnerText, "CHANGEME")
                    ' This reads the header of the next piston block, or the sentinel.
                    lineEntry = reader.ReadLine
                Loop
                ' After the piston sentinel, the next line is expected to be the first weight set
                ' header.
                lineEntry = reader.ReadLine
                Do While (InStr(lineEntry, "Weight Set", CompareMethod.Text) > 0) And (lineEntry <> "No More Weight Sets")
                    Dim stamped As Boolean = True
                    Dim wsNode As XmlNode = nxml.CreateElement("weightset")
                    pbNode.AppendChild(wsNode)
                    ' Each weight set gets its own clone, because a single node can belong to only
                    ' one parent.
                    wsNode.AppendChild(desgravNode.Clone)
                    For Each val As String In weightSetFormat
                        If val = "alphanum" Then
                            Dim tst As String = reader.ReadLine
                            ' Any "0" in this line marks the set as unstamped, and its weight IDs
                            ' are then renumbered.
                            If InStr(tst, "0") > 0 Then
                                stamped = False
                            End If
                        ElseIf val <> "skip" Then
                            Dim xNode As XmlNode = nxml.CreateElement(val)
                            xNode.InnerText = reader.ReadLine
                            If xNode.Name = "hasadaptor" Then
                                ' Only a trimmed "1" counts as having an adaptor. Any other text
                                ' becomes "false".
                                If Trim(xNode.InnerText) = "1" Then
                                    xNode.InnerText = "true"
                                Else
                                    xNode.InnerText = "false"
                                End If
                            End If

                            wsNode.AppendChild(xNode)
                        Else
                            lineEntry = reader.ReadLine
                        End If

                    Next val
                    ' This visits every range of every piston, not just one. Because existing minP
                    ' and maxP are kept, the first weight set processed fixes the limits for all
                    ' ranges.
                    For Each xn1 As XmlNode In nxml.SelectNodes("descendant::range") 'This insert minP and maxP into the file
                        Dim minPNode, maxPNode As XmlNode
                        minPNode = nxml.CreateElement("minP")
                        maxPNode = nxml.CreateElement("maxP")
                        ' For example, minP 10, pfactor 2 and convFactor 0.5 give a stored minP of
                        ' 10. A non-numeric value in any of the three makes CSng throw.
                        minPNode.InnerText = CSng(wsNode.Item("minP").InnerText) * CSng(xn1.Item("pfactor").InnerText) * CSng(wsNode.Item("convFactor").InnerText)
                        maxPNode.InnerText = CSng(wsNode.Item("maxP").InnerText) * CSng(xn1.Item("pfactor").InnerText) * CSng(wsNode.Item("convFactor").InnerText)
                        If xn1.Item("accuracy").Item("minP") Is Nothing Then
                            xn1.Item("accuracy").AppendChild(minPNode)
                        End If
                        If xn1.Item("accuracy").Item("maxP") Is Nothing Then
                            xn1.Item("accuracy").AppendChild(maxPNode)
                        End If
                    Next
                    ' This reads the first weight line, which the weight loop expects to find
                    ' already in lineEntry.
                    lineEntry = reader.ReadLine

                    Dim counter As Integer = 1
                    ' With an adaptor, numbering starts at 0 instead of 1, so the first weight in
                    ' the set takes number 0.
                    If LCase(wsNode.Item("hasadaptor").InnerText) = "true" Then
                        counter = 0
                    End If
                    ' Weights are read until the next weight set header or the "No More Weight
                    ' Sets" sentinel. The outer loop then decides from the same line whether
                    ' another set follows.
                    Do While Not ((lineEntry = "No More Weight Sets") Or (InStr(lineEntry, "Weight Set", CompareMethod.Text) > 0))
                        Dim weightNode As XmlNode = nxml.CreateElement("weight")
                        wsNode.AppendChild(weightNode)
                        For Each val As String In weightFormat
                            If val <> "skip" Then
                                Dim xNode As XmlNode = nxml.CreateElement(val)
                                ' lineEntry already holds this field's line. The read at the end
                                ' of each field moves it on to the next line.
                                xNode.InnerText = lineEntry
                                If xNode.Name = "ID" Then
                                    ' The designation attribute keeps the line's text as written,
                                    ' while the ID text below may be changed.
                                    Dim wdesignation As XmlAttribute = nxml.CreateAttribute("designation")
                                    wdesignation.Value = xNode.InnerText
                                    If LCase(xNode.InnerText) = "adaptor a" Then
                                        xNode.InnerText = "A"
                                    End If
                                    ' For an unstamped set, the running counter replaces the ID,
                                    ' including an "A" given to an adaptor.
                                    If Not stamped Then
                                        xNode.InnerText = counter
                                    End If
                                    weightNode.Attributes.Append(wdesignation)
                                    counter += 1
                                End If
                                If xNode.Name = "MassU" Then
                                    ' The value is passed through CDbl and back to text in the
                                    ' current culture. This normalizes its form, so "0.0010"
                                    ' becomes "0.001".
                                    xNode.InnerText = CDbl(xNode.InnerText)
                                End If
                                weightNode.AppendChild(xNode)
                                lineEntry = reader.ReadLine
                            Else
                                lineEntry = reader.ReadLine
                            End If
                        Next val
                    Loop


                Loop


                Try
                    ' Serializing and reparsing the built XmlDocument lets the merge below use
                    ' LINQ to XML for both sources alike.
                    tempDoc = XDocument.Parse(nxml.InnerXml)

                Catch ex As Exception
                    If showPrompts Then
                        MsgBox("The file selected is either not a valid CALVETO file or has been corrupted. Please contact Northwind Metrology for a reissue of your data file.")
                    End If
                    reader.Close()
                    Return False
                End Try

            Else

                Try
                    tempDoc = XDocument.Load(fileName)
                Catch ex As Exception
                    If showPrompts Then
                        MsgBox("The file selected is either not a valid CALVETO file or has been corrupted. Please contact Northwind Metrology for a reissue of your data file.")
                    End If
                    reader.Close()
                    Return False
                End Try

            End If
            ' The empty namespace matches the unqualified element names used in both documents.
            Dim ns1 As XNamespace = ""
            Dim pb As XName = ns1.GetName("pressurebalance")
            Dim model As XName = ns1.GetName("model")
            Dim sn As XName = ns1.GetName("sn")
            Dim certDate As XName = ns1.GetName("certDate")
            Dim manu As XName = ns1.GetName("manufacturer")
            Dim certNoName As XName = ns1.GetName("certNo")

            Dim dwtest = From dwt1 In tempDoc.Descendants(pb)
                         Select dwt1
                         '"currentDoc" is an XDocument that can be the current database file previous loaded for this session, or an imported CALVETO file. In either case
                         'the currentDoc is opened and only new instances of the pressure balance are added to the currentDoc from the tempDoc.
            Dim newDoc As XElement = New XElement("aplxdata")
            ' When the text format was imported, tempDoc holds exactly one pressurebalance.
            For Each dwt In dwtest
                Dim newInstance As Boolean = True

                ' This query runs again on each pass, so it sees replacements made earlier.
                ' Testers queued in newDoc are not seen until the final Add.
                Dim dwtList = From dwt2 In currentFile.Descendants(pb)
                              Select dwt2

                ' With no existing testers, every imported tester is added unchanged.
                If dwtList.Count = 0 Then
                    fileOpen = True
                    newDoc.Add(dwt)
                Else
                    For Each dwt2 In dwtList
                        ' A tester is matched on both model and sn. Only the first match is acted
                        ' on, because every answer leaves the loop.
                        If dwt.Elements(model).Value = dwt2.Elements(model).Value AndAlso
                        dwt.Elements(sn).Value = dwt2.Elements(sn).Value Then
                            Dim nresult, tresult As MsgBoxResult
                            ' CDate parses both dates in the current culture. An unparseable
                            ' certDate throws and ends the import through the outer Catch.
                            If CDate(dwt.Elements(certDate).Value) > CDate(dwt2.Elements(certDate).Value) Then 'Newer date in tempDoc. (load new data)
                                If showPrompts Then
                                    nresult = MsgBox("This file contains a tester that is already loaded in CALVETO Pressure. " & vbCrLf &
                                             "The certificate date in this file is newer than the existing version. Do you want to update the existing tester with the new data?" & vbCrLf &
                                             " If not both copies will remain and the older data with be marked obsolete." & vbCrLf & vbCrLf &
                                             "Details:" & vbCrLf &
                                             "Tester: " & dwt.Elements(manu).Value & " " & dwt.Elements(model).Value & " S/N:" & dwt.Elements(sn).Value & vbCrLf &
                                             "File Certificate: " & dwt.Elements(certNoName).Value & "   " & dwt.Elements(certDate).Value & vbCrLf &
                                             "Existing Certificate: " & dwt2.Elements(certNoName).Value & "   " & dwt2.Elements(certDate).Value, vbYesNoCancel, "Tester update")
                                Else
                                    ' Without prompts, a newer import keeps both copies and marks
                                    ' the existing one OBSOLETE, because tresult defaults to Yes.
                                    nresult = MsgBoxResult.No
                                End If
                                If nresult = MsgBoxResult.Yes Then
                                    fileOpen = True
                                    newInstance = False
                                    ' ReplaceNodes swaps the existing element's children for the
                                    ' imported ones, so the element keeps its place in the current
                                    ' file.
                                    dwt2.ReplaceNodes(dwt.Nodes) 'Replaces the existing dwt info with the more recent info
                                    Exit For
                                ElseIf nresult = MsgBoxResult.No Then
                                    newInstance = True
                                    ' The marker is appended only once, so repeated imports do not
                                    ' stack "OBSOLETE" suffixes.
                                    If InStr(dwt2.Elements(certNoName).Value, "OBSOLETE") = 0 Then
                                        tresult = MsgBoxResult.Yes
                                        If showPrompts Then
                                            tresult = MsgBox("Do you want the older data marked as obsolete?", MsgBoxStyle.YesNo, "Mark as obsolete?")
                                        End If
                                        If tresult = MsgBoxResult.Yes Then
                                            dwt2.Elements(certNoName).Value = dwt2.Elements(certNoName).Value & " OBSOLETE"
                                        End If
                                    End If
                                    Exit For
                                ElseIf nresult = MsgBoxResult.Cancel Then
                                    reader.Close()
                                    ' Cancel returns before the save, so no change made in memory
                                    ' during this call reaches the file.
                                    Return False
                                End If

                            ElseIf CDate(dwt.Elements(certDate).Value) < CDate(dwt2.Elements(certDate).Value) Then 'Newer date in currentFile. (Do not load new data)
                                If showPrompts Then
                                    nresult = MsgBox("This file contains a tester that is already loaded in CALVETO Pressure. " & vbCrLf &
                                             "The certificate date in this file is older than the existing version. Do you want to replace the existing tester data with this file?" & vbCrLf &
                                             " If not, both copies will be loaded." & vbCrLf & vbCrLf &
                                             "Details:" & vbCrLf &
                                             "Tester: " & dwt.Elements(manu).Value & " " & dwt.Elements(model).Value & " S/N:" & dwt.Elements(sn).Value & vbCrLf &
                                             "File Certificate: " & dwt.Elements(certNoName).Value & "   " & dwt.Elements(certDate).Value & vbCrLf &
                                             "Existing Certificate: " & dwt2.Elements(certNoName).Value & "   " & dwt2.Elements(certDate).Value, vbYesNoCancel, "Tester update")
                                Else
                                    ' Without prompts, an older import is added as a second copy
                                    ' and is itself marked OBSOLETE.
                                    nresult = MsgBoxResult.No
                                End If
                                If nresult = MsgBoxResult.Yes Then
                                    fileOpen = True
                                    newInstance = False
                                    dwt2.ReplaceNodes(dwt.Nodes) 'Replaces the existing dwt info with the more recent info
                                    Exit For
                                ElseIf nresult = MsgBoxResult.No Then
                                    newInstance = True
                                    ' In this branch the imported copy is the older one, so the
                                    ' marker goes on dwt before it is queued in newDoc.
                                    If InStr(dwt.Elements(certNoName).Value, "OBSOLETE") = 0 Then
                                        tresult = MsgBoxResult.Yes
                                        If showPrompts Then
                                            tresult = MsgBox("Do you want the older data marked as obsolete?", MsgBoxStyle.YesNo, "Mark as obsolete?")
                                        End If
                                        If tresult = MsgBoxResult.Yes Then
                                            dwt.Elements(certNoName).Value = dwt.Elements(certNoName).Value & " OBSOLETE"
                                        End If
                                    End If
                                    Exit For
                                ElseIf nresult = MsgBoxResult.Cancel Then
                                    reader.Close()
                                    Return False
                                End If
                            ElseIf CDate(dwt.Elements(certDate).Value) = CDate(dwt2.Elements(certDate).Value) Then 'Same date in both files. (Leave it alone and load it anyway)
                                ' With equal dates and no prompts, the default is Yes, so the
                                ' existing tester is replaced.
                                Dim result As MsgBoxResult = MsgBoxResult.Yes
                                If showPrompts Then
                                    result = MsgBox("This file contains a tester that is already loaded in CALVETO Pressure. " & vbCrLf &
                                             "The certificate date in this file the same as the existing version. Do you want to replace the existing tester data with this file? If not, both copies will be loaded" & vbCrLf & vbCrLf &
                                             "Details:" & vbCrLf &
                                             "Tester: " & dwt.Elements(manu).Value & " " & dwt.Elements(model).Value & " S/N:" & dwt.Elements(sn).Value & vbCrLf &
                                             "File Certificate: " & dwt.Elements(certNoName).Value & "   " & dwt.Elements(certDate).Value & vbCrLf &
                                             "Existing Certificate: " & dwt2.Elements(certNoName).Value & "   " & dwt2.Elements(certDate).Value, vbYesNoCancel, "Tester update")
                                End If
                                If result = MsgBoxResult.Yes Then
                                    fileOpen = True
                                    newInstance = False
                                    dwt2.ReplaceNodes(dwt.Nodes)
                                    Exit For
                                ElseIf result = MsgBoxResult.No Then
                                    newInstance = True
                                    Exit For
                                ElseIf result = MsgBoxResult.Cancel Then
                                    reader.Close()
                                    Return False
                                End If
                            End If
                        End If
                    Next
                    ' This also covers an imported tester that matched none of the existing ones.
                    If newInstance Then
                        fileOpen = True
                        newDoc.Add(dwt)
                    End If
                End If
            Next
            ' Queued testers are appended under the root of the current file, after any replaced
            ' ones.
            currentFile.Root.Add(newDoc.Nodes) 'Update the current file with both updated and new DWT data from the tempFile
            reader.Close()
            currentFile.Save(calvetoFilePath)
        Catch ex As Exception
            ' Any exception skips the save, and the function returns whatever fileOpen had reached
            ' before the error.
            MessageBox.Show("Cannot read file from disk. Error: " & ex.Message)
        Finally
            If stream IsNot Nothing Then
                stream.Close()
            End If
        End Try
        ' True only when some tester was added or replaced, whether or not prompts were shown.
        Return fileOpen
    End Function

    ''' <summary>
    ''' Runs when the piston combo gains focus. It offers to store the fluid chosen in cboFluid as
    ''' the tester's default fluid, but not when either fluid is nitrogen.
    ''' </summary>
    Private Sub cboModelRange_Enter(sender As Object, e As System.EventArgs) Handles cboModelRange.Enter
        Dim ns1 As XNamespace = ""
        Dim pb As XName = ns1.GetName("pressurebalance")
        Dim certNoName As XName = ns1.GetName("certNo")
        Dim fluid As XName = ns1.GetName("fluid")
        Dim msgResult As MsgBoxResult
        'This code block response to changing the fluid from the fluid used when the tester was created.
        If (LCase(cboFluid.SelectedItem.ToString) <> LCase(getSelectedDWT.Fluid)) AndAlso (LCase(getSelectedDWT.Fluid) <> "nitrogen" And LCase(cboFluid.SelectedItem.ToString) <> "nitrogen") Then
            msgResult = MsgBox("The test fluid for this tester has been changed. Do you want to save the current fluid as the default fluid for this tester?", MsgBoxStyle.YesNo)
            If msgResult = MsgBoxResult.Yes Then
                Dim calvetoDoc As XDocument = XDocument.Load(calvetoFilePath)
                ' Testers are found by certNo alone, so every pressurebalance sharing that
                ' certificate number gets the new fluid.
                Dim dwtList = From dwt2 In calvetoDoc.Descendants(pb)
                              Where dwt2.Elements(certNoName).Value = getSelectedDWT.CertNo
                              Select dwt2

                For Each dwt3 As XElement In dwtList
                    ' Setting Value on this element sequence writes only to the first fluid
                    ' element under each tester.
                    dwt3.Descendants(fluid).Value = cboFluid.SelectedItem.ToString
                Next
                calvetoDoc.Save(calvetoFilePath)
                ' Reloading rebuilds the in-memory testers, so getSelectedDWT reports the saved
                ' fluid on the next check.
                updatePistonList()
            End If
        End If
    End Sub

    Private Sub btnAddDeletePiston_Click(sender As Object, e As System.EventArgs) Handles btnAddDeletePiston.Click
        testerManage.ShowDialog()
    End Sub

    Private Sub CertNo_TextChanged(sender As Object, e As System.EventArgs) Handles CertNo.TextChanged
        ' Certificate numbers carrying the OBSOLETE suffix added during import are shown in red.
        If InStr(CertNo.Text, "OBSOLETE") > 0 Then
            CertNo.ForeColor = Color.Red
        Else
            CertNo.ForeColor = Color.Black
        End If
    End Sub

    Private Sub DeadWeightTesterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeadWeightTesterToolStripMenuItem.Click
        testerManage.ShowDialog()
    End Sub


    Private Sub TestConditionsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        frmGravity.ShowDialog()
    End Sub
End Class
