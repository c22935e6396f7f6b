Imports My.Resources
Imports System.Drawing.Image
Imports My
Imports TSSFL.Utility

Public Class About

    ''' <summary>
    ''' LoadLangText runs here and again on every Shown event, so the text is set both when the form
    ''' is built and each time it appears.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadLangText()

    End Sub

    ''' <summary>
    ''' An empty licenseType takes the trial path. Otherwise the displayed name depends on the type
    ''' code, and licUser and licCompany each stand in for the other when the preferred one is
    ''' blank.
    ''' </summary>
    Private Sub LoadLicense()
        On Error Resume Next
        If licenseType.Length > 0 Then
            lLicensed.Text = GetWord("licensed_to")

            ' For these codes the user is preferred, and a blank or whitespace-only user falls
            ' back to the company. Codes in neither list leave lCUName unchanged.
            If InStrings(licenseType, {"SG", "PS", "HM"}) = True Then
                lCUName.Text = licUser
                If lCUName.Text.Trim.Length < 1 Then lCUName.Text = licCompany
            ElseIf InStrings(licenseType, {"TM", "EP"}) = True Then
                lCUName.Text = licCompany
                If lCUName.Text.Trim.Length < 1 Then lCUName.Text = licUser
            End If

            ' Licensed and trial states use different colours for the name and type labels.
            lCUName.ForeColor = Color.FromArgb(0, 174, 29)
            lLicenseType.ForeColor = Color.FromArgb(0, 174, 29)
        Else
            lLicensed.Text = GetWord("trial_version")
            lCUName.Text = GetWord("trial_version")

            lCUName.ForeColor = Color.FromArgb(243, 82, 37)
            lLicenseType.ForeColor = Color.FromArgb(243, 82, 37)
        End If

        DisplayLicense(Me)
        ' Height follows the same empty-licenseType test: the trial path cuts p at splitter.Top,
        ' and the licensed path uses a fixed 184.
        If licenseType.Length < 1 Then
            p.Height = splitter.Top
        Else
            p.Height = 184
        End If
        ' An 18-pixel margin is added to p's size, so a licensed height of 184 gives a client
        ' height of 202.
        Me.ClientSize = New Size(p.Width + 18, p.Height + 18)
    End Sub

    Private Sub Pictures_Click(sender As Object, e As EventArgs) Handles pbProdLogo.Click, pbCompLogo.Click
        On Error Resume Next
        ' Both logos share this handler, and the sender's Name picks company or home links. A
        ' language other than de, fr, sc or tc uses the default setting.
        If CType(sender, Control).Name = "pbCompLogo" Then
            Select Case Settings.lang
                Case "de" : OpenRes(Settings.u_company_de)
                Case "fr" : OpenRes(Settings.u_company_fr)
                Case "sc" : OpenRes(Settings.u_company_sc)
                Case "tc" : OpenRes(Settings.u_company_tc)
                Case Else : OpenRes(Settings.u_company)
            End Select
        Else
            Select Case Settings.lang
                Case "de" : OpenRes(Settings.u_home_de)
                Case "sc" : OpenRes(Settings.u_home_sc)
                Case "tc" : OpenRes(Settings.u_home_tc)
                Case "fr" : OpenRes(Settings.u_home_fr)
                Case Else : OpenRes(Settings.u_home)
            End Select
        End If
    End Sub

    Private Sub Me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        On Error Resume Next : LoadLangText() : LoadLicense()
    End Sub

    Private Sub LoadLangText()
        On Error Resume Next
        Me.Text = GetWord("about") & "PDF to X"

        lVer.Text = GetWord("version") & "19.1 (" & GetWord("build") & "078)"
        lCopyright.Text = GetWord("copyright") & copyright & " Contoso Ltd. " & GetWord("rights")

        tt.SetToolTip(pbProdLogo, GetWord("prod_home"))
        tt.SetToolTip(pbCompLogo, GetWord("comp_home"))
        ' Right-aligns the company logo 3 pixels inside p's width.
        pbCompLogo.Left = p.Width - pbCompLogo.Width - 3
    End Sub

End Class
