' Runs a trial registration form that keeps its state in an XML file under the user's
' application-data folder. On load it reads the install date from that file to show the days of
' trial left, or marks registration as not completed once the trial has run out. Registering
' checks the required fields, emails the details when the mail host answers a ping, and then
' always writes the details and the send result into the file. Each write removes the first
' existing prodReg element and appends a new one, so one registration record is kept, holding
' regcompleted set to true, false or trial.
Imports System.Text.RegularExpressions

Public Class prodRegistration

    ''' <summary>
    ''' Per-user data file read on load and rewritten by saveRegistration; regLtr_Click builds the
    ''' same path on its own.
    ''' </summary>
    Private filePath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\MivoLin\APLdata.aplx"

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Loads the licence text as RTF into the licence form's text box before showing it, with
        ' this form as owner.
        licenseForm.rtbox.Rtf = My.Resources.Software_License
        licenseForm.Show(Me)

    End Sub

    Private Sub regBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles regBtn.Click

        ' validateInput highlights every bad field in one pass, so the user sees all the problems
        ' at once.
        If validateInput() Then ' if all required fields have text in them
            sendRegistration()
        Else
            completeMsg.Visible = True
        End If

    End Sub

    Private Sub sendRegistration()
        'Send the registration information via email to the developers
        Dim smtp As New System.Net.Mail.SmtpClient
        Dim msg As New System.Net.Mail.MailMessage

        ' Disables both buttons so the user can't start a second send or cancel part way through,
        ' and repaints the button so "Please Wait..." appears before the blocking ping and send.
        cnlBtn.Enabled = False
        regBtn.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        regBtn.Text = "Please Wait..."
        regBtn.Refresh()

        'Determine if internet connection is available
        Dim connectionOK As Boolean = True
        ' Waits up to 1000 ms for a reply. A ping that throws, as well as one that gets no reply,
        ' counts as no connection.
        Try
            If My.Computer.Network.Ping("smtp.gmail.com", 1000) Then
                connectionOK = True
            Else
                connectionOK = False
            End If
        Catch e As Exception
            connectionOK = False
        End Try


        Dim emailTo As String = "productregistration@vendor.example"

        With smtp
            .Host = "smtp.gmail.com"
            .EnableSsl = True
            .Port = 587
            .Credentials = New System.Net.NetworkCredential("registration.sender@vendor.example", "YOUR_SMTP_PASSWORD")
            ' Send timeout in milliseconds, so a stalled server blocks the form for at most 15
            ' seconds.
            .Timeout = 15000
        End With

        msg.To.Add(emailTo) ' Add the recipient
        msg.From = New System.Net.Mail.MailAddress("registration.sender@vendor.example", "CALVETO Pressure Product Registration") 'From who

        msg.IsBodyHtml = True ' HTML email rather than plain text

        'putting the data into the message
        msg.Body = "<HTML><p>CALVETO Pressure Software Registration</p>" & _
        "<p>First Name: " + fName.Text & _
        "</p><p>Last Name: " + lName.Text & _
        "</p><p>Orginisation: " + orgName.Text & _
        "</p><p>Street Address: " + address.Text & _
        "</p><p>City: " + suburb.Text & _
        "</p><p>Post Code: " + pcode.Text & _
        "</p><p>Country: " + country.Text & _
        "</p><p>State: " + state.Text & _
        "</p><p>Email: " + emailAdd.Text & _
        "</p><p>Phone: " + phoneNo.Text & _
        "</p><p>Allowed to contact me: " & contactMe.Checked & _
        "</p></HTML>"
        msg.Subject = "Registration from " + country.Text + ". version " + VersionNumber() ' adding the sender's country as subject of the email

        ' Starts as the connection result, so with no connection the send is skipped and the
        ' attempt is already counted as failed.
        Dim sendSuccess As Boolean = connectionOK ' initiating variable
        If connectionOK Then
            Try
                smtp.Send(msg) 'send the email
            Catch exc As Exception
                sendSuccess = False
            End Try
        End If

        ' A failed send still lets registration finish: the details are saved below with sentOK
        ' set to False.
        If sendSuccess = False Then
            MsgBox("Registration has failed. You can continue using the product but you will not be alerted of important product updates. Please email your registration information to productregistration@vendor.example.", , "Unable to send registration")
        End If
        Cursor.Current = Cursors.Default
        ' Save data to XML file
        saveRegistration(sendSuccess)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rewrites the registration record with regcompleted set to true, the send result and every
    ''' field, including the optional address fields. Any load or save error is shown in a message
    ''' box.
    ''' </summary>
    Sub saveRegistration(ByVal sendSuccess As Boolean)
        Dim xmldoc As New Xml.XmlDocument ' Creating xml document handle
        Dim root As Xml.XmlElement
        Dim firstNameEl As Xml.XmlElement
        Dim lastNameEl As Xml.XmlElement
        Dim orgEl As Xml.XmlElement
        Dim streetEl As Xml.XmlElement
        Dim cityEl As Xml.XmlElement
        Dim postCodeEl As Xml.XmlElement
        Dim contactMeEl As Xml.XmlElement
        Dim phoneEl As Xml.XmlElement
        Dim emailEl As Xml.XmlElement
        Dim completeEl As Xml.XmlElement
        Dim stateEl As Xml.XmlElement
        Dim SuccessEl As Xml.XmlElement

        Try
            xmldoc.Load(filePath)

            ' remove older selection before adding new
            Dim nodesToDelete As Xml.XmlNodeList
            nodesToDelete = xmldoc.SelectNodes("descendant::prodReg")
            If nodesToDelete.Count > 0 Then
                ' Removes the old record from the document's last child, which means prodReg is
                ' expected directly under the root element, where the new one is appended.
                xmldoc.LastChild.RemoveChild(nodesToDelete.Item(0))
            End If
            root = xmldoc.CreateElement("prodReg")
            completeEl = xmldoc.CreateElement("regcompleted")
            completeEl.InnerText = "true"
            SuccessEl = xmldoc.CreateElement("sentOK")
            SuccessEl.InnerText = sendSuccess.ToString
            firstNameEl = xmldoc.CreateElement("firstName")
            firstNameEl.InnerText = fName.Text
            lastNameEl = xmldoc.CreateElement("lastname")
            lastNameEl.InnerText = lName.Text
            orgEl = xmldoc.CreateElement("orginisation")
            orgEl.InnerText = orgName.Text
            streetEl = xmldoc.CreateElement("streetAddress")
            streetEl.InnerText = address.Text
            cityEl = xmldoc.CreateElement("city")
            cityEl.InnerText = suburb.Text
            stateEl = xmldoc.CreateElement("state")
            stateEl.InnerText = state.Text
            postCodeEl = xmldoc.CreateElement("postCode")
            postCodeEl.InnerText = pcode.Text
            phoneEl = xmldoc.CreateElement("telephone")
            phoneEl.InnerText = phoneNo.Text
            emailEl = xmldoc.CreateElement("email")
            emailEl.InnerText = emailAdd.Text
            contactMeEl = xmldoc.CreateElement("contactMe")
            contactMeEl.InnerText = contactMe.Checked.ToString
            root.AppendChild(completeEl)
            root.AppendChild(SuccessEl)
            root.AppendChild(firstNameEl)
            root.AppendChild(lastNameEl)
            root.AppendChild(orgEl)
            root.AppendChild(streetEl)
            root.AppendChild(cityEl)
            root.AppendChild(stateEl)
            root.AppendChild(postCodeEl)
            root.AppendChild(phoneEl)
            root.AppendChild(emailEl)
            root.AppendChild(contactMeEl)
            xmldoc.DocumentElement.AppendChild(root)
            xmldoc.Save(filePath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False if any required field fails. Each field's background turns PeachPuff when it
    ''' fails and White when it passes. Street address, city, post code and state are not checked.
    ''' </summary>
    Private Function validateInput() As Boolean
        Dim IsValid As Boolean = True
        Dim PinkColor As Color = New System.Drawing.Color
        PinkColor = Color.PeachPuff
        ' Check Fields for null values
        If fName.Text = "" Then
            IsValid = False
            fName.BackColor = PinkColor
        Else : fName.BackColor = Color.White
        End If
        If lName.Text = "" Then
            IsValid = False
            lName.BackColor = PinkColor
        Else : lName.BackColor = Color.White
        End If
        If orgName.Text = "" Then
            IsValid = False
            orgName.BackColor = PinkColor
        Else : orgName.BackColor = Color.White
        End If
        If country.Text = "" Then
            IsValid = False
            country.BackColor = PinkColor
        Else : country.BackColor = Color.White
        End If
        ' Allows one optional leading +, ( or ), then only digits, spaces and brackets. For
        ' example "+61 (3) 9555 1234" passes, while "555-1234" fails on the hyphen and an empty
        ' box fails.
        Dim phoneRegex As String = "^[+()]?[() \d]+$"
        Dim matchPhone As Match = Regex.Match(phoneNo.Text, phoneRegex)
        If Not matchPhone.Success Then
            IsValid = False
            phoneNo.BackColor = PinkColor
        Else
            phoneNo.BackColor = Color.White
        End If
        Dim pattern As String = "^[A-Za-z0-9_\.-]+@[A-Za-z0-9_\.-]+[A-Za-z0-9_][A-Za-z0-9_].[A-Za-z0-9_\.-]+[A-Za-z0-9_][A-Za-z0-9_]$"
        Dim match As Match = Regex.Match(emailAdd.Text, pattern)
        If Not match.Success Then
            IsValid = False
            emailAdd.BackColor = PinkColor
        Else
            emailAdd.BackColor = Color.White
        End If
        Return IsValid
    End Function

    ''' <summary>
    ''' Works out the days of trial left from the first installdate element in the data file. An
    ''' empty namespace is used so that the plain element name matches.
    ''' </summary>
    Private Sub prodRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' code to determine the number of days left before the product stops working if not registered
        Dim ns As XNamespace = ""
        Dim installdate As XName = ns + "installdate"
        Dim xdoc As XDocument = XDocument.Load(filePath)

        Dim product As IEnumerable(Of String) = xdoc.Descendants(installdate).Select(Function(c) c.Value)


        Dim daysToGo As Integer
        Dim daysAllowed As Integer = 30
        ' Whole days since the install date. For example, a date 10 days ago gives 10 and leaves
        ' 20 days.
        Dim daysSoFar As Integer = Today.Subtract(product(0)).Days
        daysToGo = daysAllowed - daysSoFar
        ' Day 30 still shows "0 days of trial remaining". Only day 31 and later count as expired.
        If daysToGo < 0 Then ' if trial period has expired
            daysLeft.Text = "The trial period has expired"
            ' Once the trial has expired, "register later" can no longer be chosen, so the user
            ' must register or cancel.
            regLtr.Enabled = False
            Dim xmldoc As New Xml.XmlDocument ' Creating xml document handle
            Dim root As Xml.XmlElement
            Dim completeEl As Xml.XmlElement

            Try
                xmldoc.Load(filePath)

                ' remove older selection before adding new
                Dim nodesToDelete As Xml.XmlNodeList
                nodesToDelete = xmldoc.SelectNodes("descendant::prodReg")
                If nodesToDelete.Count > 0 Then
                    xmldoc.LastChild.RemoveChild(nodesToDelete.Item(0))
                End If
                root = xmldoc.CreateElement("prodReg")
                completeEl = xmldoc.CreateElement("regcompleted")
                ' Records that registration was never completed before the trial ran out.
                completeEl.InnerText = "false"

                root.AppendChild(completeEl)

                xmldoc.DocumentElement.AppendChild(root)
                xmldoc.Save(filePath)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            daysLeft.Text = daysToGo.ToString + " days of trial remaining"
        End If
    End Sub

    ''' <summary>
    ''' Records that the user chose to stay on the trial, using the same replace-first-prodReg step
    ''' as the other writers, then closes the form without checking any field.
    ''' </summary>
    Private Sub regLtr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles regLtr.Click
        Dim CALVETOPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\MivoLin\APLdata.aplx"
        Dim xmldoc As New Xml.XmlDocument ' Creating xml document handle
        Dim root As Xml.XmlElement
        Dim completeEl As Xml.XmlElement

        Try
            xmldoc.Load(CALVETOPath)

            ' remove older selection before adding new
            Dim nodesToDelete As Xml.XmlNodeList
            nodesToDelete = xmldoc.SelectNodes("descendant::prodReg")
            If nodesToDelete.Count > 0 Then
                xmldoc.LastChild.RemoveChild(nodesToDelete.Item(0))
            End If
            root = xmldoc.CreateElement("prodReg")
            completeEl = xmldoc.CreateElement("regcompleted")
            completeEl.InnerText = "trial"

            root.AppendChild(completeEl)

            xmldoc.DocumentElement.AppendChild(root)
            xmldoc.Save(CALVETOPath)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Close()
    End Sub
End Class
