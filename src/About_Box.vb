Option Explicit On

Imports System.IO
Imports System.Deployment.Application

Public NotInheritable Class About_Box

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region "Assembly Attribute Accessors"

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim ApplicationTitle As String
        ' An empty Title attribute falls back to the assembly name without extension.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", ApplicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = My.Application.Info.ProductName

        ' ClickOnce installs show the published deployment version, which can differ from the
        ' assembly version. The deployment version is only read after this check because it throws
        ' when the tool was not network deployed.
        If ApplicationDeployment.IsNetworkDeployed Then
            Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Deployment.CurrentVersion.ToString)
        Else
            Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        End If


        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextboxDescription.Text = My.Application.Info.Description
    End Sub

#End Region

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
