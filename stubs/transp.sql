-- Substituto do banco do servidor da folha de pagamento (StrConection_NPG_Transp):
-- o banco real não está disponível; um segundo banco local faz o papel dele,
-- só com a tabela de contracheques que a rotina "atualizaproventos" lê (frmMain.AjustesEspeciais.vb).
-- Criar o banco antes:
--   CREATE DATABASE solsalia_transp ENCODING 'LATIN1' LC_COLLATE 'C' LC_CTYPE 'C' TEMPLATE template0;

SET client_encoding = 'UTF8';

CREATE SCHEMA portaldoservidor;

-- Itens de contracheque por matricula e mês de referência
CREATE TABLE portaldoservidor.contracheques (
    matr_externa    varchar(20),
    ano_ref         integer,
    mes_ref_item    integer,
    id_contrato_rh  integer,
    id_simulacao    integer,
    descr_simulacao varchar(100),
    tipo_pgto_item  integer,
    cod_rubrica     integer,
    vl_pgto         numeric(12,2)
);
