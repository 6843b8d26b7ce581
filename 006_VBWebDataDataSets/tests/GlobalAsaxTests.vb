Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web
Imports Xunit

Public Class GlobalAsaxTests

    <Fact>
    Public Sub GlobalAsaxInheritsACreatableApplicationClassOfTheBuiltAssembly()
        ' Goes four levels up from the test output directory to reach src/Global.asax, so the test
        ' depends on that folder layout.
        Dim asax As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "Global.asax"))
        ' Takes the Inherits value of the @ Application directive, matched without regard to case.
        Dim inheritedName As String = Regex.Match(asax, "<%@\s*Application\b[^>]*\bInherits=""([^""]+)""", RegexOptions.IgnoreCase).Groups(1).Value

        Dim type As Type = Reflection.Assembly.Load("VBWebDataDataSets").GetType(inheritedName)

        Assert.NotNull(type)
        ' The type must have a parameterless constructor and derive from HttpApplication.
        Assert.IsAssignableFrom(Of HttpApplication)(Activator.CreateInstance(type))
    End Sub
End Class
