Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Xunit

' Drives the program's own Form1, each test in a fresh working folder (c:\dados lies below it under MONO_IOMAP=all).
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New XML_Literals_WF.Form1()
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' Moves each test into its own empty folder, so every relative path such as c:/dados
        ' starts out missing.
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Leaves the folder before deleting it, so it is no longer the working directory while it
        ' is removed.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    ' Clicks a button and reports whether a message box came up; a timer closes it so the test goes on.
    Private Function ClickShowsMessage(button As String) As Boolean
        ' A message box is modal, so PerformClick does not return until it closes; the timer's
        ' Tick still runs on the UI thread while the box pumps messages. If no box appears, the
        ' click returns first, the timer is disposed unfired, and shown stays False.
        Dim shown = False
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' Any open form other than the one under test is taken to
                                       ' be the message box.
                                       Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                       If box IsNot Nothing Then shown = True : box.Close()
                                   End Sub
            timer.Start()
            CType(form.Controls(button), Button).PerformClick()
        End Using
        Return shown
    End Function

    Private Function ListItems() As String()
        ' Items are cast to String, so a non-string item would throw here rather than fail an
        ' assertion.
        Return CType(form.Controls("lstDados"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Document order of the livro elements shown in txtXML at start.
    ''' </summary>
    Private Shared ReadOnly Names As String() = {"Programming Visual Basic .NET", "Coding Techniques for Microsoft Visual Basic",
        "Mastering Microsoft Visual Basic 2008", "Mastering Microsoft Visual Basic 2010", "Visual Basic 2008 Programmer's"}

    <Fact>
    Public Sub Start_ShowsTheLivrariaDocumentFromResources()
        Dim doc = XElement.Parse(form.Controls("txtXML").Text)
        Assert.Equal("livraria", doc.Name.LocalName)
        Assert.Equal(Names, doc.Elements("livro").Select(Function(l) l.@nome).ToArray())
        Assert.Equal("Rod Stephens", doc.Elements("livro").Last().@autor)
    End Sub

    <Fact>
    Public Sub ListarNomes_TwoClicks_ShowEachNameOnce()
        ' Clicking twice and still getting exactly the five names shows the list is cleared before
        ' each fill.
        ClickShowsMessage("btnLista")
        ClickShowsMessage("btnLista")
        Assert.Equal(Names, ListItems())
    End Sub

    <Fact>
    Public Sub ProcurarLivro_ListsTheBooksWhoseNameHoldsTheText()
        ' Each match adds three items: a Livro line, an Autor line and this 40-dash separator.
        Dim dashes = New String("-"c, 40)
        form.Controls("txtBusca").Text = "2008"
        ClickShowsMessage("btnProcurar")
        Assert.Equal({"Livro: Mastering Microsoft Visual Basic 2008", "Autor: Evangelos Petroutsos", dashes,
                      "Livro: Visual Basic 2008 Programmer's", "Autor: Rod Stephens", dashes}, ListItems())

        form.Controls("txtBusca").Text = ""
        ClickShowsMessage("btnProcurar")
        ' An empty search text matches all five names, giving 5 × 3 = 15 items.
        Assert.Equal(15, ListItems().Length)

        form.Controls("txtBusca").Text = "Cobol"
        ClickShowsMessage("btnProcurar")
        Assert.Empty(ListItems())
    End Sub

    <Fact>
    Public Sub SalvarXml_WritesTheDataTableBooks()
        Directory.CreateDirectory("c:/dados")
        Assert.True(ClickShowsMessage("btnSalvar"))
        ' The saved file nests livro under livros, unlike the txtXML document where livro sits
        ' directly under livraria.
        Dim livros = XDocument.Load("c:/dados/livraria.xml").<livraria>.<livros>.<livro>
        Assert.Equal({"Programming Visual Basic .NET|Franceso Balena", "Coding Techniques for Microsoft Visual Basic|John Connel",
                      "Visual Basic 2008 Programmer's|Rod Stephens"}, livros.Select(Function(l) l.@nome & "|" & l.@autor).ToArray())
    End Sub

    <Fact>
    Public Sub AlterarDocumento_SetsTheAutorOfTheNamedBookOnly()
        Directory.CreateDirectory("c:/dados")
        ClickShowsMessage("btnSalvar")
        form.Controls("txtCriterio").Text = "Visual Basic 2008 Programmer's"
        form.Controls("txtNovoValor").Text = "Paulo Andrade"
        ' A successful change shows no message box.
        Assert.False(ClickShowsMessage("btnAlterar"))
        ' The descendant axis finds livro at any depth, so the first two authors prove they were
        ' left unchanged.
        Dim autores = XDocument.Load("c:/dados/livraria.xml")...<livro>.Select(Function(l) l.@autor).ToArray()
        Assert.Equal({"Franceso Balena", "John Connel", "Paulo Andrade"}, autores)
    End Sub

    ' Without c:\dados, Salvar XML cannot write and Alterar Documento XML finds no file: both report it.
    <Theory>
    <InlineData("btnSalvar")>
    <InlineData("btnAlterar")>
    Public Sub WithoutTheFolder_ReportsAndWritesNothing(button As String)
        Assert.True(ClickShowsMessage(button))
        ' Neither button may leave a partial file behind.
        Assert.False(File.Exists("c:/dados/livraria.xml"))
    End Sub

    <Fact>
    Public Sub Sair_ClosesTheWindow()
        ClickShowsMessage("btnSair")
        ' Closing a form opened with Show disposes it.
        Assert.True(form.IsDisposed)
    End Sub
End Class
