' Windows Forms handlers that work with a small book catalogue held as XML: they list titles,
' search titles by substring, save a catalogue built from a DataTable to a file, and change an
' author in that file. The list and search handlers each build their own inline XML literal, so
' they never read the saved file. The edit handler loads and rewrites the file that the save
' handler writes, so saving must come first. Otherwise loading fails and the error goes to a
' message box.
Imports  System.Xml.Linq
Imports  System.Data


Public Class Form1

    Private Sub btnLista_Click(sender As System.Object, e As System.EventArgs) Handles btnLista.Click
        ' The catalogue is an XML literal here, so changes saved to disk never appear in this
        ' list.
        Dim xmldoc = <?xml version="1.0" encoding="UTF-8" standalone="yes"?>
                     <livraria>
                         <livro nome="Programming Visual Basic .NET" autor="Franceso Balena"/>
                         <livro nome="Coding Techniques for Microsoft Visual Basic" autor="John Connel"/>
                         <livro nome="Mastering Microsoft Visual Basic 2008" autor="Evangelos Petroutsos"/>
                         <livro nome="Mastering Microsoft Visual Basic 2010" autor="Evangelos Petroutsos"/>
                         <livro nome="Visual Basic 2008 Programmer's" autor="Rod Stephens"/>
                     </livraria>

        ' Child axes only match a livraria root with livro as its direct children; any other shape
        ' yields an empty sequence and an empty list.
        Dim Livro = xmldoc.<livraria>.<livro>

        lstDados.Items.Clear()

        For Each item In Livro
            lstDados.Items.Add(item.@nome)
        Next

    End Sub

    Private Sub btnProcurar_Click(sender As System.Object, e As System.EventArgs) Handles btnProcurar.Click

        Dim xmldoc = <?xml version="1.0" encoding="UTF-8" standalone="yes"?>
                     <livraria>
                         <livro nome="Programming Visual Basic .NET" autor="Franceso Balena"/>
                         <livro nome="Coding Techniques for Microsoft Visual Basic" autor="John Connel"/>
                         <livro nome="Mastering Microsoft Visual Basic 2008" autor="Evangelos Petroutsos"/>
                         <livro nome="Mastering Microsoft Visual Basic 2010" autor="Evangelos Petroutsos"/>
                         <livro nome="Visual Basic 2008 Programmer's" autor="Rod Stephens"/>
                     </livraria>

        ' String.Contains is ordinal and case-sensitive; for example "2008" matches two titles,
        ' and empty search text matches all five.
        Dim livros = From livro In xmldoc.<livraria>.<livro>
                     Where livro.@nome.Contains(txtBusca.Text)
                     Select nome = livro.@nome, autor = livro.@autor

        lstDados.Items.Clear()

        ' Each match adds three list lines: title, author and a 40-dash separator.
        For Each elemento In livros
            lstDados.Items.Add("Livro: " & elemento.nome)
            lstDados.Items.Add("Autor: " & elemento.autor)
            lstDados.Items.Add(New String("-"c, 40))
        Next

    End Sub
    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()

    End Sub

    Private Sub btnSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvar.Click

        Try
            ' The query below looks the table up by the name "Livros", and reads its "Livro" and
            ' "Autor" columns into the attributes.
            Dim dt = New DataTable("Livros")
            dt.Columns.Add("Livro", GetType(String))
            dt.Columns.Add("Autor", GetType(String))
            dt.Rows.Add("Programming Visual Basic .NET", "Franceso Balena")
            dt.Rows.Add("Coding Techniques for Microsoft Visual Basic", "John Connel")
            dt.Rows.Add("Visual Basic 2008 Programmer's", "Rod Stephens")

            Dim ds = New DataSet
            ds.Tables.Add(dt)

            ' The embedded query turns each row into a livro element, so three rows give three
            ' elements, nested one level deeper under livros than in the literals above.
            Dim xmldoc = <?xml version="1.0" encoding="UTF-8" standalone="yes"?>
                         <livraria>
                             <livros>
                                 <%= From livro In ds.Tables("Livros") Select <livro nome=<%= livro("Livro") %> autor=<%= livro("Autor") %>/> %>
                             </livros>
                         </livraria>

            ' This overwrites any existing file; a missing folder raises an exception that the
            ' catch reports.
            xmldoc.Save("c:\dados\livraria.xml")

            MessageBox.Show(" Arquivo  << livraria.xml >> salvo em c:\dados ")

        Catch ex As Exception
            MessageBox.Show(" Erro : " & ex.Message)

        End Try

    End Sub

    Private Sub btnAlterar_Click(sender As System.Object, e As System.EventArgs) Handles btnAlterar.Click

        Try

            Dim doc = XDocument.Load("c:\dados\livraria.xml")
            ' The descendant axis finds livro at any depth, so it reaches the
            ' livraria/livros/livro layout that the save handler writes; the name match is exact
            ' and case-sensitive.
            Dim livro = From dados In doc...<livro> Where dados.@nome = txtCriterio.Text
            ' Assigning through the attribute axis on a sequence sets only the first matching
            ' element, so other books with the same title keep their author.
            livro.@autor = txtNovoValor.Text
            doc.Save("c:\dados\livraria.xml")

        Catch ex As Exception
            MessageBox.Show(" Erro : " & ex.Message)

        End Try
    End Sub

End Class
