Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports _ELMTEST
Imports Xunit

' Runs ELMTEST.exe as the program itself starts, in a domain of its own where it is the entry
' assembly; once its main form is idle, reads what the form shows and presses OK.
Public Class AboutBoxTests

    ''' <summary>
    ''' Starts the program in a fresh domain for each test and checks what its first open form shows
    ''' against the attributes of the assembly that declares About_Box. RunProgram installs an idle
    ''' hook in that domain, then blocks in ExecuteAssembly until the program ends. ReadAndPressOK
    ''' stores each reading as domain data, and the tests read it back by key.
    ''' </summary>
    Private Shared ReadOnly Program As Assembly = GetType(About_Box).Assembly

    Private Shared Function RunProgram() As AppDomain
        Dim domain = AppDomain.CreateDomain("ELMTEST", Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' The hook must be in place first, since ExecuteAssembly does not return until the
        ' program's entry point does.
        domain.DoCallBack(AddressOf WatchMainForm)
        domain.SetData("exit code", domain.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ELMTEST.exe")))
        Return domain
    End Function

    Private Shared Sub WatchMainForm()
        AddHandler Application.Idle, AddressOf ReadAndPressOK
    End Sub

    Private Shared Sub ReadAndPressOK(sender As Object, e As EventArgs)
        ' Idle can fire before any form is open, so waiting here makes the readings come from the
        ' first form shown.
        If Application.OpenForms.Count = 0 Then Return
        ' The handler is removed at once so the form is read and pressed only once.
        RemoveHandler Application.Idle, AddressOf ReadAndPressOK
        Dim box = Application.OpenForms(0)
        Dim shown = AppDomain.CurrentDomain
        shown.SetData("Text", box.Text)
        For Each name In {"LabelProductName", "LabelVersion", "LabelCopyright", "LabelCompanyName", "TextboxDescription"}
            ' Find searches nested controls too; if a name is missing, taking element 0 of the
            ' empty result throws.
            shown.SetData(name, box.Controls.Find(name, True)(0).Text)
        Next
        shown.SetData("logo", DirectCast(box.Controls.Find("LogoPictureBox", True)(0), PictureBox).Image IsNot Nothing)
        DirectCast(box.Controls.Find("OKButton", True)(0), Button).PerformClick()
        ' This is recorded after the click, so it tells whether OK alone disposed the form.
        shown.SetData("closed", box.IsDisposed)
        ' Closing the form otherwise still lets the program end, so ExecuteAssembly can return.
        If Not box.IsDisposed Then box.Close()
    End Sub

    <Fact>
    Public Sub OpensFilledFromTheAssembly()
        Dim shown = RunProgram()
        Assert.Equal("About " & Program.GetCustomAttribute(Of AssemblyTitleAttribute)().Title, shown.GetData("Text"))
        Assert.Equal(Program.GetCustomAttribute(Of AssemblyProductAttribute)().Product, shown.GetData("LabelProductName"))
        Assert.Equal("Version " & Program.GetName().Version.ToString(), shown.GetData("LabelVersion"))
        Assert.Equal(Program.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright, shown.GetData("LabelCopyright"))
        Assert.Equal(Program.GetCustomAttribute(Of AssemblyCompanyAttribute)().Company, shown.GetData("LabelCompanyName"))
        Assert.Equal(Program.GetCustomAttribute(Of AssemblyDescriptionAttribute)().Description, shown.GetData("TextboxDescription"))
        Assert.True(CBool(shown.GetData("logo")))
    End Sub

    <Fact>
    Public Sub OKClosesTheBoxAndEndsTheProgram()
        Dim shown = RunProgram()
        Assert.True(CBool(shown.GetData("closed")))
        Assert.Equal(0, shown.GetData("exit code"))
    End Sub

End Class
