''' <summary>
''' Maintains the scanned documents and a few registration fields of the provider held in
''' oMedicoConveniado. On load it reads the provider and document-status rows, turns on the view and
''' delete buttons of each document type already stored in the upload table, and locks editing when
''' the status is Validado or Suspenso. Picking a file only records its path in one of the Str
''' fields. Nothing is sent until btnGravar saves the text fields in a transaction and then uploads
''' each pending path through GravaMesmo. Delete buttons remove the stored rows at once through
''' ApagarImagem and clear the matching pending path, with numeric upload types linking the buttons
''' to rows: 34 for the photo, 6 to 18 for the other documents.
''' </summary>
Public Class FrmUploadDocumentos
    ''' <summary>
    ''' Each Str field holds the full path of a file picked for one upload type but not yet sent, or
    ''' "" when none is pending. btnGravar uploads every non-empty one, and the matching delete
    ''' handler resets it to "".
    ''' </summary>
    Private StrFoto As String = ""

    ''' <summary>
    ''' StrRG (type 6) and StrContratoSocial (type 7) are both filled from BtnPesquisarRG, and
    ''' TipoPessoa picks which one. StrCPF (8) and StrCNPJ (9) pair the same way on BtnPesquisarCPF.
    ''' </summary>
    Private StrRG As String = ""
    Private StrContratoSocial As String = ""
    Private StrCPF As String = ""
    Private StrCNPJ As String = ""
    Private StrCRM As String = ""
    Private StrTitulo As String = ""
    Private StrRegMun As String = ""
    Private StrRegEst As String = ""
    Private StrRegFed As String = ""
    Private StrAlvLoc As String = ""
    Private StrAlvSan As String = ""
    Private StrRegTJT As String = ""

    ''' <summary>
    ''' Type 18. Its view button is BtnRegCon, not a BtnRegBan.
    ''' </summary>
    Private StrRegBan As String = ""

    Private Sub FrmUploadDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The "/" division yields a Double that is rounded when assigned. For example, a
        ' 1920-pixel screen and a 1000-pixel form give Left = 460.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
        Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2

        ' One tooltip instance serves three groups of buttons: view the stored document, pick a
        ' file, and delete.
        Dim toolTip1 As New ToolTip
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        ' Force the ToolTip text to be displayed whether or not the form is active.
        toolTip1.ShowAlways = True

        ' Set up the ToolTip text for the object.
        toolTip1.SetToolTip(btnFoto, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRG, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnCPF, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnCRM, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnTitulo, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRegMun, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRegEst, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRegFed, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnAlvLoc, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnAlvSan, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRegTJT, "Clique aqui e visualize o documento arquivado.")
        toolTip1.SetToolTip(BtnRegCon, "Clique aqui e visualize o documento arquivado.")

        toolTip1.SetToolTip(btnPesquisarFoto, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRG, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarCPF, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarCRM, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarTitulo, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRegMun, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRegEst, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRegFed, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarAlvLoc, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarAlvSan, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRegTJT, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnPesquisarRegBan, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")

        toolTip1.SetToolTip(BtnApagarFoto, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRG, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarCPF, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarCRM, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarTitulo, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRegMun, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRegEst, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRegFed, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarAlvLoc, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarAlvSan, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRegTJT, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")
        toolTip1.SetToolTip(BtnApagarRegBan, "Clique aqui para selecionar um documento/imagem (PDF ou JPG).")

        ' This must run before the status lock below. CarregaGED only ever enables buttons, so
        ' running it afterwards would turn the delete buttons on again for a locked provider.
        CarregaGED(oMedicoConveniado.Id)

        ' Only the first row is read. If no row exists, both fields keep their designer values; a
        ' null column keeps its field's designer value too.
        Dim ds As DataSet = _PG.DsQuery("SELECT dep_ir, limite_atendimentos FROM prestador WHERE id_prestador=" & oMedicoConveniado.Id)
        ' dep_ir fills MskDependentes and limite_atendimentos fills MskCapacidade, both trimmed.
        If ds.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(ds.Tables(0).Rows(0)(0)) Then MskDependentes.Text = Trim(ds.Tables(0).Rows(0)(0))
            If Not IsDBNull(ds.Tables(0).Rows(0)(1)) Then MskCapacidade.Text = Trim(ds.Tables(0).Rows(0)(1))
        End If

        ' PostgreSQL's to_ascii turns the observation into plain ASCII before it reaches rtbApoio,
        ' so accented letters arrive without their accents.
        ds = _PG.DsQuery("SELECT situacao, data_situacao, vencimento, telefone, email,to_ascii(observacao ,'LATIN1')FROM prestador_documentos WHERE id_prestador=" & oMedicoConveniado.Id)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Status codes P, V, R and S map to display words. Any other code, or none, leaves the
            ' field empty, and the later checks compare against these exact words.
            MskAuditoria.Text = ""
            If Not IsDBNull(ds.Tables(0).Rows(0)(0)) Then
                If Trim(ds.Tables(0).Rows(0)(0)) = "P" Then
                    MskAuditoria.Text = "Pendente"
                End If
                If Trim(ds.Tables(0).Rows(0)(0)) = "V" Then
                    MskAuditoria.Text = "Validado"
                End If
                If Trim(ds.Tables(0).Rows(0)(0)) = "R" Then
                    MskAuditoria.Text = "Rejeitado"
                End If
                If Trim(ds.Tables(0).Rows(0)(0)) = "S" Then
                    MskAuditoria.Text = "Suspenso"
                End If
            End If
            ' data_situacao is shown only when the status code was one of the four recognised
            ' ones.
            If MskAuditoria.Text <> "" And Not IsDBNull(ds.Tables(0).Rows(0)(1)) Then
                MskValidade.Text = Trim(ds.Tables(0).Rows(0)(1))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)(2)) Then
                MskVencimento.Text = Trim(ds.Tables(0).Rows(0)(2))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)(3)) Then
                MskCelular.Text = Trim(ds.Tables(0).Rows(0)(3))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)(4)) Then
                MskEmail.Text = Trim(ds.Tables(0).Rows(0)(4))
            End If
            If Not IsDBNull(ds.Tables(0).Rows(0)(5)) Then
                rtbApoio.Text = Trim(ds.Tables(0).Rows(0)(5))
            End If

        End If

        ' Only the labels change for a legal entity. The RG slot then works with type 7, the CPF
        ' slot with type 9, and the CRM slot keeps type 10.
        If oMedicoConveniado.TipoPessoa = "J" Then
            LblRG.Text = "C.Social:"
            LblCPF.Text = "CNPJ:"
            LblCRM.Text = "Conselho:"
        End If

        'se o Status da documentação por validado(V) ou suspenso(S) não pode mais inserir ou excluir nada.
        If MskAuditoria.Text = "Validado" Or MskAuditoria.Text = "Suspenso" Then
            ' Only the pick and delete buttons and the input fields are disabled. The view buttons
            ' keep the state CarregaGED gave them, so stored documents can still be opened.
            btnPesquisarFoto.Enabled = False
            BtnApagarFoto.Enabled = False

            BtnPesquisarRG.Enabled = False
            BtnApagarRG.Enabled = False

            BtnPesquisarCPF.Enabled = False
            BtnApagarCPF.Enabled = False

            BtnPesquisarCRM.Enabled = False
            BtnApagarCRM.Enabled = False

            BtnPesquisarTitulo.Enabled = False
            BtnApagarTitulo.Enabled = False

            BtnPesquisarRegMun.Enabled = False
            BtnApagarRegMun.Enabled = False

            BtnPesquisarRegEst.Enabled = False
            BtnApagarRegEst.Enabled = False

            BtnPesquisarRegFed.Enabled = False
            BtnApagarRegFed.Enabled = False

            BtnPesquisarAlvLoc.Enabled = False
            BtnApagarAlvLoc.Enabled = False

            BtnPesquisarAlvSan.Enabled = False
            BtnApagarAlvSan.Enabled = False

            BtnPesquisarRegTJT.Enabled = False
            BtnApagarRegTJT.Enabled = False

            BtnPesquisarRegBan.Enabled = False
            BtnApagarRegBan.Enabled = False

            MskDependentes.Enabled = False
            MskCapacidade.Enabled = False

            MskValidade.Enabled = False
            MskVencimento.Enabled = False
            MskCelular.Enabled = False
            MskEmail.Enabled = False
            rtbApoio.Enabled = False

            ' With btnGravar off, neither the fields nor any upload can be saved for a locked
            ' provider.
            btnGravar.Enabled = False


        End If

        ' The queries above have already run with this Id. Close does not leave this handler, so
        ' the title and photo steps below still run before the form closes.
        If oMedicoConveniado.Id = 0 Then
            MsgBox("Não foi possível identificar o Prestador atual, formulário será encerrado! Para utilizar configure um Prestador.")
            Me.Close()
        End If

        Me.Text = Me.Text & " - " & oMedicoConveniado.Nome

        Try


            ' Type 34 is the photo. Any exception here, such as no stored photo or bytes that are
            ' not an image, is swallowed, and PicPessoa keeps its designer image.
            Dim b As Byte() = CarregaDocumentoGED(34, oMedicoConveniado.Id)

            ' convert stream to image
            Dim ms As New IO.MemoryStream(b)

            ' The stream is left open, because Image.FromStream needs its stream for as long as
            ' the image is in use.
            PicPessoa.Image = Image.FromStream(ms)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the full path of the chosen PDF or JPEG, or "" when the dialog is cancelled. Callers
    ''' treat "" as nothing pending for upload. They turn their view button off before asking, so
    ''' a cancel turns the buttons of the stored documents on again.
    ''' </summary>
    Private Function BuscaArquivo(Tipo As String) As String
        BuscaArquivo = ""
        Dim filedialog1 As New OpenFileDialog()
        filedialog1.Title = "Selecione o arquivo para enviar à PELRENOR"
        ' The dialog starts at the user's desktop. RestoreDirectory puts the process's current
        ' directory back after the dialog closes.
        filedialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        filedialog1.Filter = "PDF/JPG/JPEG files (*.pdf,*.jpg, *.jpeg)|*.pdf;*.jpg;*.jpeg"
        filedialog1.FilterIndex = 2
        filedialog1.RestoreDirectory = True
        If filedialog1.ShowDialog = DialogResult.OK Then
            BuscaArquivo = filedialog1.FileName
        Else
            CarregaGED(oMedicoConveniado.Id)
        End If


    End Function

    Private Sub btnPesquisarFoto_Click(sender As Object, e As EventArgs) Handles btnPesquisarFoto.Click
        ' This follows the same pattern as every pick handler. The view button goes off first. A
        ' pick turns view and delete on, and a cancel lets BuscaArquivo's CarregaGED turn them
        ' back on only if a photo is stored.
        btnFoto.Enabled = False
        StrFoto = BuscaArquivo("foto")
        If StrFoto <> "" Then
            btnFoto.Enabled = True
            BtnApagarFoto.Enabled = True
            ' The preview comes from the local file, while btnFoto still opens the stored type 34
            ' document.
            PicPessoa.ImageLocation = StrFoto
        End If
    End Sub

    Private Sub btnFoto_Click(sender As Object, e As EventArgs) Handles btnFoto.Click
        ' This opens the document stored in the database, not the path pending in StrFoto.
        MostraDocumento(34, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRG_Click(sender As Object, e As EventArgs) Handles BtnRG.Click
        ' "F" selects RG (type 6). Any other TipoPessoa, not only "J", selects the social contract
        ' (type 7).
        If oMedicoConveniado.TipoPessoa = "F" Then
            MostraDocumento(6, "", oMedicoConveniado.Id)
        Else
            MostraDocumento(7, "", oMedicoConveniado.Id)
        End If
    End Sub

    Private Sub BtnCPF_Click(sender As Object, e As EventArgs) Handles BtnCPF.Click
        ' "F" selects CPF (type 8). Any other TipoPessoa selects CNPJ (type 9).
        If oMedicoConveniado.TipoPessoa = "F" Then
            MostraDocumento(8, "", oMedicoConveniado.Id)
        Else
            MostraDocumento(9, "", oMedicoConveniado.Id)
        End If
    End Sub

    Private Sub BtnCRM_Click(sender As Object, e As EventArgs) Handles BtnCRM.Click
        MostraDocumento(10, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnTitulo_Click(sender As Object, e As EventArgs) Handles BtnTitulo.Click
        MostraDocumento(11, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRegMun_Click(sender As Object, e As EventArgs) Handles BtnRegMun.Click
        MostraDocumento(12, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRegEst_Click(sender As Object, e As EventArgs) Handles BtnRegEst.Click
        MostraDocumento(13, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRegFed_Click(sender As Object, e As EventArgs) Handles BtnRegFed.Click
        MostraDocumento(14, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnAlvLoc_Click(sender As Object, e As EventArgs) Handles BtnAlvLoc.Click
        MostraDocumento(15, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnAlvSan_Click(sender As Object, e As EventArgs) Handles BtnAlvSan.Click
        MostraDocumento(16, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRegTJT_Click(sender As Object, e As EventArgs) Handles BtnRegTJT.Click
        MostraDocumento(17, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnRegCon_Click(sender As Object, e As EventArgs) Handles BtnRegCon.Click
        ' BtnRegCon is the view button for type 18, which the RegBan pick and delete buttons fill
        ' and clear.
        MostraDocumento(18, "", oMedicoConveniado.Id)
    End Sub

    Private Sub BtnPesquisarRG_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRG.Click
        BtnRG.Enabled = False
        ' A cancel returns "", so it also drops any path picked earlier for this slot. For
        ' example, picking rg.pdf and then cancelling a second pick leaves nothing pending.
        If oMedicoConveniado.TipoPessoa = "F" Then
            StrRG = BuscaArquivo("rg")
            If StrRG <> "" Then
                BtnRG.Enabled = True
                BtnApagarRG.Enabled = True
            End If
        Else
            StrContratoSocial = BuscaArquivo("contratosocial")
            If StrContratoSocial <> "" Then
                BtnRG.Enabled = True
                BtnApagarRG.Enabled = True
            End If
        End If
    End Sub
    Private Sub BtnPesquisarCPF_Click(sender As Object, e As EventArgs) Handles BtnPesquisarCPF.Click
        BtnCPF.Enabled = False
        ' As with RG, TipoPessoa decides whether the path goes to StrCPF or StrCNPJ. Both feed the
        ' same view and delete buttons.
        If oMedicoConveniado.TipoPessoa = "F" Then
            StrCPF = BuscaArquivo("cpf")
            If StrCPF <> "" Then
                BtnCPF.Enabled = True
                BtnApagarCPF.Enabled = True
            End If
        Else
            StrCNPJ = BuscaArquivo("cnpj")
            If StrCNPJ <> "" Then
                BtnCPF.Enabled = True
                BtnApagarCPF.Enabled = True
            End If
        End If
    End Sub
    Private Sub BtnPesquisarCRM_Click(sender As Object, e As EventArgs) Handles BtnPesquisarCRM.Click
        BtnCRM.Enabled = False
        ' A later pick replaces the earlier pending path. Only the last chosen file per slot is
        ' uploaded.
        StrCRM = BuscaArquivo("crm")
        If StrCRM <> "" Then
            BtnCRM.Enabled = True
            BtnApagarCRM.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarTitulo_Click(sender As Object, e As EventArgs) Handles BtnPesquisarTitulo.Click
        BtnTitulo.Enabled = False
        StrTitulo = BuscaArquivo("titulo")
        If StrTitulo <> "" Then
            BtnTitulo.Enabled = True
            BtnApagarTitulo.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarRegMun_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRegMun.Click
        BtnRegMun.Enabled = False
        StrRegMun = BuscaArquivo("regmun")
        If StrRegMun <> "" Then
            BtnRegMun.Enabled = True
            BtnApagarRegMun.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarRegEst_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRegEst.Click
        BtnRegEst.Enabled = False
        StrRegEst = BuscaArquivo("regest")
        If StrRegEst <> "" Then
            BtnRegEst.Enabled = True
            BtnApagarRegEst.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarRegFed_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRegFed.Click
        BtnRegFed.Enabled = False
        StrRegFed = BuscaArquivo("regfed")
        If StrRegFed <> "" Then
            BtnRegFed.Enabled = True
            BtnApagarRegFed.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarAlvLoc_Click(sender As Object, e As EventArgs) Handles BtnPesquisarAlvLoc.Click
        BtnAlvLoc.Enabled = False
        StrAlvLoc = BuscaArquivo("alvloc")
        If StrAlvLoc <> "" Then
            BtnAlvLoc.Enabled = True
            BtnApagarAlvLoc.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarAlvSan_Click(sender As Object, e As EventArgs) Handles BtnPesquisarAlvSan.Click
        BtnAlvSan.Enabled = False
        StrAlvSan = BuscaArquivo("alvsan")
        If StrAlvSan <> "" Then
            BtnAlvSan.Enabled = True
            BtnApagarAlvSan.Enabled = True
        End If

    End Sub
    Private Sub BtnPesquisarRegTJT_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRegTJT.Click
        BtnRegTJT.Enabled = False
        StrRegTJT = BuscaArquivo("regtjt")
        If StrRegTJT <> "" Then
            BtnRegTJT.Enabled = True
            BtnApagarRegTJT.Enabled = True
        End If
    End Sub
    Private Sub BtnPesquisarRegBan_Click(sender As Object, e As EventArgs) Handles BtnPesquisarRegBan.Click
        ' The view button here is BtnRegCon, matching what CarregaGED enables for type 18.
        BtnRegCon.Enabled = False
        StrRegBan = BuscaArquivo("regban")
        If StrRegBan <> "" Then
            BtnRegCon.Enabled = True
            BtnApagarRegBan.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Counts successful uploads across every btnGravar click for the life of this form instance.
    ''' It is never reset.
    ''' </summary>
    Dim IntContaGravacoes As Integer = 0
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' When the connection cannot be opened, End terminates the whole application, not just
        ' this form.
        If Not _PG.Conectar(True) Then
            End
        End If

        Try
            ' The four field updates and their four history rows share this transaction, so they
            ' are saved together or not at all.
            _PG.Execute("begin", True)
            ' Apostrophes are doubled so the text fits in a SQL string literal. For example,
            ' O'Neil is sent as O''Neil and stored as O'Neil.
            _PG.Execute("update prestador Set dep_ir='" & Replace(MskDependentes.Text, "'", "''") & "' where id_prestador=" & oMedicoConveniado.Id, True)
            ' Each change writes one historico row with the table, operation 'a', the new value, a
            ' note naming the column and provider id, the login, the server's date and time, and
            ' the workstation IP.
            _PG.Execute("insert into historico (tabela,operacao,valor,observacao,usuario,data,hora,ip) 
                                  values ('prestador','a','" & Replace(MskDependentes.Text, "'", "''") & "','dep_ir, Documentos Prestador " & oMedicoConveniado.Id & "','" & _u.Login & "',current_date,current_time,'" & _w.IP & "')", True)

            ' Val keeps only the leading number. "12a" is stored as 12, and an empty field is
            ' stored as 0.
            _PG.Execute("update prestador Set limite_atendimentos='" & Val(MskCapacidade.Text) & "' where id_prestador=" & oMedicoConveniado.Id, True)
            ' The history row records the raw text, not the Val result. For "12a", the log shows
            ' 12a while 12 is stored.
            _PG.Execute("insert into historico (tabela,operacao,valor,observacao,usuario,data,hora,ip) 
                                  values ('prestador','a','" & Replace(MskCapacidade.Text, "'", "''") & "','limite_atendimentos, Documentos Prestador " & oMedicoConveniado.Id & "','" & _u.Login & "',current_date,current_time,'" & _w.IP & "')", True)

            ' If the provider has no prestador_documentos row, this update matches zero rows and
            ' raises no error.
            _PG.Execute("update prestador_documentos Set telefone='" & Replace(MskCelular.Text, "'", "''") & "' where id_prestador=" & oMedicoConveniado.Id, True)
            _PG.Execute("insert into historico (tabela,operacao,valor,observacao,usuario,data,hora,ip) 
                                  values ('prestador_documentos','a','" & Replace(MskCelular.Text, "'", "''") & "','celular, Documentos Prestador " & oMedicoConveniado.Id & "','" & _u.Login & "',current_date,current_time,'" & _w.IP & "')", True)

            _PG.Execute("update prestador_documentos Set email='" & Replace(MskEmail.Text, "'", "''") & "' where id_prestador=" & oMedicoConveniado.Id, True)
            _PG.Execute("insert into historico (tabela,operacao,valor,observacao,usuario,data,hora,ip) 
                                  values ('prestador_documentos','a','" & Replace(MskEmail.Text, "'", "''") & "','email, Documentos Prestador " & oMedicoConveniado.Id & "','" & _u.Login & "',current_date,current_time,'" & _w.IP & "')", True)

            ' The document uploads below run after this commit, outside the transaction, so field
            ' changes stay saved even if an upload fails. A failed statement makes the commit fail
            ' (the server rolls the transaction back), and then no success is shown.
            If _PG.Execute("commit", True) Then MsgBox("Informações salvas com sucesso.")
        Catch
            ' Reached when any statement throws. The rollback undoes whatever part of the
            ' transaction had run.
            _PG.Execute("rollback", True)
            MsgBox("Houve uma falha na gravação das informações. Procure apoio Técnico.")
        End Try
        ' cada upload abre e fecha a sua própria conexão
        _PG.Desconectar()

        ' Uploads run in a fixed order: 34, then 6 to 18. The first failure shows its message and
        ' leaves the handler. Uploads earlier in the list stay stored, later ones are not tried,
        ' and the summary message is skipped.
        If StrFoto <> "" Then
            ' Pending paths are not cleared after a successful upload. Pressing Gravar again sends
            ' the same files again and adds to the counter.
            If Not GravaMesmo(34, StrFoto) Then
                MsgBox("Erro ao salvar Upload FOTO.")
                Exit Sub
            End If
        End If

        If StrRG <> "" Then
            If Not GravaMesmo(6, StrRG) Then
                MsgBox("Erro ao salvar Upload RG.")
                Exit Sub
            End If
        End If

        ' Types 7 and 9 are reached only through the "J"-side branches of the pick handlers. The
        ' type F pair 6 and 8 comes from the same buttons.
        If StrContratoSocial <> "" Then
            If Not GravaMesmo(7, StrContratoSocial) Then
                MsgBox("Erro ao salvar Upload Contrato Social.")
                Exit Sub
            End If
        End If

        If StrCPF <> "" Then
            If Not GravaMesmo(8, StrCPF) Then
                MsgBox("Erro ao salvar Upload CPF.")
                Exit Sub
            End If
        End If

        If StrCNPJ <> "" Then
            If Not GravaMesmo(9, StrCNPJ) Then
                MsgBox("Erro ao salvar Upload CNPJ.")
                Exit Sub
            End If
        End If

        If StrCRM <> "" Then
            If Not GravaMesmo(10, StrCRM) Then
                MsgBox("Erro ao salvar Upload CRM.")
                Exit Sub
            End If
        End If

        If StrTitulo <> "" Then
            If Not GravaMesmo(11, StrTitulo) Then
                MsgBox("Erro ao salvar Upload Título.")
                Exit Sub
            End If
        End If

        If StrRegMun <> "" Then
            If Not GravaMesmo(12, StrRegMun) Then
                MsgBox("Erro ao salvar Upload Reg. Municipal.")
                Exit Sub
            End If
        End If

        If StrRegEst <> "" Then
            If Not GravaMesmo(13, StrRegEst) Then
                MsgBox("Erro ao salvar Upload Reg. Estadual.")
                Exit Sub
            End If
        End If

        If StrRegFed <> "" Then
            If Not GravaMesmo(14, StrRegFed) Then
                MsgBox("Erro ao salvar Upload Reg. Federal.")
                Exit Sub
            End If
        End If

        If StrAlvLoc <> "" Then
            If Not GravaMesmo(15, StrAlvLoc) Then
                MsgBox("Erro ao salvar Upload Alvará Localizaçao.")
                Exit Sub
            End If
        End If

        If StrAlvSan <> "" Then
            If Not GravaMesmo(16, StrAlvSan) Then
                MsgBox("Erro ao salvar Upload Alvará Sanitário.")
                Exit Sub
            End If
        End If

        If StrRegTJT <> "" Then
            If Not GravaMesmo(17, StrRegTJT) Then
                MsgBox("Erro ao salvar Upload Reg. TJT.")
                Exit Sub
            End If
        End If

        ' Type 18 is the last upload tried. Once it passes, the handler goes on to the summary.
        If StrRegBan <> "" Then
            If Not GravaMesmo(18, StrRegBan) Then
                MsgBox("Erro ao salvar Upload Reg. Bancária.")
                Exit Sub
            End If
        End If

        ' The connection is closed once more after the uploads.
        _PG.Desconectar()
        ' Because the counter is never reset, one successful upload of 2 files on an earlier click
        ' makes a later click with nothing pending still show this message.
        If IntContaGravacoes > 0 Then
            MsgBox("Upload(s) realizado(s) com sucesso.")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when InsereArquivoBinario reports success. The history write and the
    ''' counter increment happen only in that case.
    ''' </summary>
    Private Function GravaMesmo(IdTipoUpload As Integer, Foto As String) As Boolean
        GravaMesmo = False

        ' The provider Id is passed as both the first and third argument. The date and time go as
        ' short local-format strings from the workstation clock.
        If _PG.InsereArquivoBinario(oMedicoConveniado.Id, IdTipoUpload, oMedicoConveniado.Id, Foto, 2, Nothing, _u.Login, _t.ObtemEnderecoIP, Date.Now.ToShortDateString, Date.Now.ToShortTimeString, "A", "") Then
            GravaMesmo = True
            ' The history row opens its own connection and closes it afterwards. Its outcome does
            ' not change the return value, which was already set to True.
            _PG.Conectar(True)
            _PG.Execute("insert into historico (tabela,operacao,valor,observacao,usuario,data,hora,ip) 
                                  values ('prestador','a','" & CStr(IdTipoUpload) & "','Upload Documentos Prestador " & oMedicoConveniado.Id & "','" & _u.Login & "',current_date,current_time,'" & _w.IP & "')", True)
            _PG.Desconectar()

            IntContaGravacoes += 1
        End If
    End Function

    ''' <summary>
    ''' Only sets buttons to enabled and never disables any. A type with no stored row keeps
    ''' whatever state its buttons already had. The result is always 0.
    ''' </summary>
    Public Function CarregaGED(id As Integer) As Integer
        CarregaGED = 0

        ' Reads every upload linked to the provider, whatever its type. Rows with a type outside
        ' 6–18 and 34 match no branch and change nothing.
        Dim ds As DataSet = _PG.DsQuery("SELECT id_upload, id_tipo_upload FROM upload WHERE id_tabela_vinculada=" & id)

        For i = 0 To ds.Tables(0).Rows.Count - 1
            'Se o tipo do Upload = '34'  (Foto) 
            If ds.Tables(0).Rows(i)(1) = 34 Then
                btnFoto.Enabled = True
                BtnApagarFoto.Enabled = True
            End If
            'Se o tipo do Upload = '6'  (RG) 
            If ds.Tables(0).Rows(i)(1) = 6 Then
                BtnRG.Enabled = True
                BtnApagarRG.Enabled = True
            End If
            'Se o tipo do Upload = '7'  (Contrato Social) 
            If ds.Tables(0).Rows(i)(1) = 7 Then
                BtnRG.Enabled = True
                BtnApagarRG.Enabled = True
            End If
            'Se o tipo do Upload = '8'  (CPF) 
            If ds.Tables(0).Rows(i)(1) = 8 Then
                BtnCPF.Enabled = True
                BtnApagarCPF.Enabled = True
            End If
            'Se o tipo do Upload = '9'  (CNPJ) 
            If ds.Tables(0).Rows(i)(1) = 9 Then
                BtnCPF.Enabled = True
                BtnApagarCPF.Enabled = True
            End If
            'Se o tipo do Upload = '10'  (CRM) 
            If ds.Tables(0).Rows(i)(1) = 10 Then
                BtnCRM.Enabled = True
                BtnApagarCRM.Enabled = True
            End If
            'Se o tipo do Upload = '11'  (Título) 
            If ds.Tables(0).Rows(i)(1) = 11 Then
                BtnTitulo.Enabled = True
                BtnApagarTitulo.Enabled = True
            End If
            'Se o tipo do Upload = '12'  (Reg Municipal) 
            If ds.Tables(0).Rows(i)(1) = 12 Then
                BtnRegMun.Enabled = True
                BtnApagarRegMun.Enabled = True
            End If
            'Se o tipo do Upload = '13'  (Reg Estadual) 
            If ds.Tables(0).Rows(i)(1) = 13 Then
                BtnRegEst.Enabled = True
                BtnApagarRegEst.Enabled = True
            End If
            'Se o tipo do Upload = '14'  (Reg Federal) 
            If ds.Tables(0).Rows(i)(1) = 14 Then
                BtnRegFed.Enabled = True
                BtnApagarRegFed.Enabled = True
            End If
            'Se o tipo do Upload = '15'  (Alvará Localização) 
            If ds.Tables(0).Rows(i)(1) = 15 Then
                BtnAlvLoc.Enabled = True
                BtnApagarAlvLoc.Enabled = True
            End If
            'Se o tipo do Upload = '16'  (Alvará Sanitário) 
            If ds.Tables(0).Rows(i)(1) = 16 Then
                BtnAlvSan.Enabled = True
                BtnApagarAlvSan.Enabled = True
            End If
            'Se o tipo do Upload = '17'  (Reg TJT) 
            If ds.Tables(0).Rows(i)(1) = 17 Then
                BtnRegTJT.Enabled = True
                BtnApagarRegTJT.Enabled = True
            End If
            'Se o tipo do Upload = '18'  (Reg Bancário) 
            If ds.Tables(0).Rows(i)(1) = 18 Then
                BtnRegCon.Enabled = True
                BtnApagarRegBan.Enabled = True
            End If

        Next

        Return CarregaGED
    End Function

    ''' <summary>
    ''' Returns True once the delete statement runs without an exception. Any exception shows the
    ''' error message and returns False.
    ''' </summary>
    Public Function ApagarImagem(IdTipoUpload As Integer) As Boolean
        ApagarImagem = False
        Try
            ' Removes every upload row of this type for the provider, however many there are.
            Dim ds As DataSet = _PG.DsQuery("delete FROM upload WHERE id_tabela_vinculada=" & oMedicoConveniado.Id & " and id_tipo_upload=" & IdTipoUpload)
            ApagarImagem = True
            ' The success message appears even when no row matched and nothing was deleted.
            MsgBox("Documento apagado com sucesso.")
        Catch ex As Exception
            MsgBox("Erro ao tentar apagar documento.")
        End Try
    End Function

#Region "Apagar"

    Private Sub BtnApagarFoto_Click(sender As Object, e As EventArgs) Handles BtnApagarFoto.Click
        ' After a successful delete, the pending path is cleared too, so a later Gravar does not
        ' upload it. The picture is blanked.
        If ApagarImagem(34) Then
            StrFoto = ""
            btnFoto.Enabled = False
            BtnApagarFoto.Enabled = False
            PicPessoa.Image = Nothing
        End If
    End Sub

    'CPF e RG
    Private Sub BtnApagarRG_Click(sender As Object, e As EventArgs) Handles BtnApagarRG.Click
        ' Only the type matching the current TipoPessoa is deleted: 6 for "F", 7 otherwise. A
        ' stored row of the other type stays.
        If oMedicoConveniado.TipoPessoa = "F" Then
            If ApagarImagem(6) Then
                StrRG = ""
                BtnRG.Enabled = False
                BtnApagarRG.Enabled = False
            End If
        Else
            If ApagarImagem(7) Then
                StrContratoSocial = ""
                BtnRG.Enabled = False
                BtnApagarRG.Enabled = False
            End If
        End If

    End Sub

    Private Sub BtnApagarCPF_Click(sender As Object, e As EventArgs) Handles BtnApagarCPF.Click
        ' As with RG, "F" deletes type 8 and any other value deletes type 9.
        If oMedicoConveniado.TipoPessoa = "F" Then
            If ApagarImagem(8) Then
                StrCPF = ""
                BtnCPF.Enabled = False
                BtnApagarCPF.Enabled = False
            End If
        Else
            If ApagarImagem(9) Then
                StrCNPJ = ""
                BtnCPF.Enabled = False
                BtnApagarCPF.Enabled = False
            End If
        End If

    End Sub

    Private Sub BtnApagarCRM_Click(sender As Object, e As EventArgs) Handles BtnApagarCRM.Click
        If ApagarImagem(10) Then
            StrCRM = ""
            BtnCRM.Enabled = False
            BtnApagarCRM.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarTitulo_Click(sender As Object, e As EventArgs) Handles BtnApagarTitulo.Click
        If ApagarImagem(11) Then
            StrTitulo = ""
            BtnTitulo.Enabled = False
            BtnApagarTitulo.Enabled = False
        End If

    End Sub

    'REGs - Reg Tab 12, 13, 14, 15, 16, 17, 18
    Private Sub BtnApagarRegMun_Click(sender As Object, e As EventArgs) Handles BtnApagarRegMun.Click
        ' Like the other deletes, this acts on the database at once, outside btnGravar's
        ' transaction, and cannot be undone from this form.
        If ApagarImagem(12) Then
            StrRegMun = ""
            BtnRegMun.Enabled = False
            BtnApagarRegMun.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarRegEst_Click(sender As Object, e As EventArgs) Handles BtnApagarRegEst.Click
        If ApagarImagem(13) Then
            StrRegEst = ""
            BtnRegEst.Enabled = False
            BtnApagarRegEst.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarRegFed_Click(sender As Object, e As EventArgs) Handles BtnApagarRegFed.Click
        If ApagarImagem(14) Then
            StrRegFed = ""
            BtnRegFed.Enabled = False
            BtnApagarRegFed.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarAlvLoc_Click(sender As Object, e As EventArgs) Handles BtnApagarAlvLoc.Click
        If ApagarImagem(15) Then
            StrAlvLoc = ""
            BtnAlvLoc.Enabled = False
            BtnApagarAlvLoc.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarAlvSan_Click(sender As Object, e As EventArgs) Handles BtnApagarAlvSan.Click
        If ApagarImagem(16) Then
            StrAlvSan = ""
            BtnAlvSan.Enabled = False
            BtnApagarAlvSan.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarRegTJT_Click(sender As Object, e As EventArgs) Handles BtnApagarRegTJT.Click
        If ApagarImagem(17) Then
            StrRegTJT = ""
            BtnRegTJT.Enabled = False
            BtnApagarRegTJT.Enabled = False
        End If

    End Sub

    Private Sub BtnApagarRegBan_Click(sender As Object, e As EventArgs) Handles BtnApagarRegBan.Click
        If ApagarImagem(18) Then
            StrRegBan = ""
            ' Type 18's view button is BtnRegCon, so that button is the one turned off here.
            BtnRegCon.Enabled = False
            BtnApagarRegBan.Enabled = False
        End If

    End Sub
#End Region


End Class
