' Fills an About dialog at load time with the application name from ProgParams, the assembly
' version and the operating system name, plus a fixed description, and closes the dialog when OK
' is clicked.
Option Explicit On
Option Strict On

Public Class fAboutCALSARIX

    Private Sub fAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = ProgParams.App_Name & " - About"
            lblInfo_App_Name.Text = ProgParams.App_Name
            ' Version.ToString gives all four parts, for example 1.2.0.0.
            lblInfo_App_Version.Text = My.Application.Info.Version.ToString
            lblInfo_App_OS.Text = My.Computer.Info.OSFullName
            ' Each vbNewLine pair leaves a blank line between the label's three paragraphs.
            lblAbout_Txt.Text = "The " & ProgParams.App_Name & " application is for the Posting of XML data into a Maximo application." & vbNewLine & vbNewLine & _
                                "Maximo is a trademark of the IBM Corporation." & vbNewLine & vbNewLine & _
                                "Written by Sam Carter."
            ' Focus goes to OK only while it is enabled, since a disabled control cannot take
            ' focus.
            If cmdOK.Enabled Then cmdOK.Focus()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
