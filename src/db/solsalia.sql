-- Solsalia: esquema do banco PostgreSQL e linhas iniciais.
-- Criar o banco antes:
--   CREATE DATABASE solsalia ENCODING 'LATIN1' LC_COLLATE 'C' LC_CTYPE 'C' TEMPLATE template0;
-- (to_ascii(x,'LATIN1') das telas precisa do banco em LATIN1.)
-- Rodar num banco novo: psql -v ON_ERROR_STOP=1 -d solsalia -f solsalia.sql

-- este arquivo é UTF-8; o servidor converte para LATIN1
SET client_encoding = 'UTF8';

-- Colunas de auditoria usadas em quase todas as tabelas:
--   login, ip, dt_alteracao (data), hr_alteracao (hora em texto)

-- Alterações de situação da pessoa (id_usuario guarda o id_pessoa)
CREATE TABLE alteracao (
    id_alteracao    serial PRIMARY KEY,
    id_usuario      integer,
    motivo          varchar(200),
    reativo         varchar(1),
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30)
);

-- Atendimentos registrados pelos prestadores
CREATE TABLE atendimento (
    id_atendimento  serial PRIMARY KEY,
    id_pessoa       integer,
    matricula       varchar(20),
    id_medico       integer,
    id_juridica     integer DEFAULT 0,
    tipo_servico    varchar(2),
    situacao        varchar(1),
    valor           numeric(12,2) DEFAULT 0,
    data_pagamento  date,
    excedente       varchar(1) DEFAULT 'N',
    solsalia        integer,
    autorizacao     integer DEFAULT 0,
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30),
    autorizacao_remota bigint DEFAULT 0,
    autorizacao_hospitalar integer DEFAULT 0,
    dente           integer DEFAULT 0,
    validacao_senha char(1) DEFAULT 'N',
    justificativa   varchar(200),
    data_baixa      date,
    data_alta       date,
    dias_internacao integer DEFAULT 0,
    valor_visita_hospitalar numeric(12,2) DEFAULT 0
);

-- Autorizações (remota, SMS, fisioterapia)
CREATE TABLE atendimento_autorizacao (
    id_atendimento_autorizacao serial PRIMARY KEY,
    data                 date,
    matricula            varchar(20),
    id_pessoa            integer,
    id_prestador         integer,
    situacao             varchar(1),
    tipo                 varchar(1),
    codigo_procedimento  varchar(20),
    sessoes_autorizadas  integer DEFAULT 0,
    sessoes_realizadas   integer DEFAULT 0,
    excedente            varchar(1) DEFAULT 'N',
    autorizacao_medica   varchar(100),
    nome_arquivo_pericia varchar(100),
    login                varchar(50),
    ip                   varchar(45),
    dt_alteracao         date,
    hr_alteracao         varchar(30)
);

-- Avaliação do prestador pelo paciente
CREATE TABLE atendimento_satisfacao (
    id_atendimento_satisfacao serial PRIMARY KEY,
    id_atendimento  integer,
    id_prestador    integer,
    avaliacao       integer,
    dt_alteracao    date DEFAULT current_date
);

-- Serviços de cada atendimento
CREATE TABLE atendimento_servico (
    id_atendimento_servico serial PRIMARY KEY,
    id_atendimento     integer,
    id_servico         integer,
    valor              numeric(12,2) DEFAULT 0,
    valor_prestador    numeric(12,2) DEFAULT 0,
    valor_contribuinte numeric(12,2) DEFAULT 0
);

-- Cargos dos servidores
CREATE TABLE cargos (
    id_cargo        serial PRIMARY KEY,
    nome            varchar(100)
);

-- Digitais cadastradas (template extraído pelo leitor)
CREATE TABLE digital (
    id_digital      serial PRIMARY KEY,
    id_pessoa       integer,
    template        bytea,
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30)
);

CREATE TABLE estado_civil (
    id_estado_civil serial PRIMARY KEY,
    descricao       varchar(50)
);

-- Sessões de fisioterapia realizadas
CREATE TABLE fisioterapia_sessoes (
    id_fisioterapia_sessoes serial PRIMARY KEY,
    id_medicos      integer,
    id_requisitante integer,
    matricula       varchar(20),
    dt_realizada    date,
    hr_realizada    varchar(30),
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30)
);

-- Histórico de alterações em tabelas
CREATE TABLE historico (
    id_historico    serial PRIMARY KEY,
    tabela          varchar(50),
    operacao        varchar(1),
    valor           text,
    observacao      text,
    usuario         varchar(50),
    data            date,
    hora            time,
    ip              varchar(45)
);

-- Guias hospitalares e OPME
CREATE TABLE hospitalar (
    id_hospitalar      serial PRIMARY KEY,
    id_pessoa          integer,
    id_prestador       integer,
    situacao           varchar(1),
    opme_img_f1        bytea,
    opme_img_f2        bytea,
    opme_img_f3        bytea,
    opme_img_pagamento bytea,
    img_prescricao     bytea,
    login              varchar(50),
    ip                 varchar(45),
    dt_alteracao       date,
    hr_alteracao       varchar(30),
    -- guia: situacao A aberta, U utilizada, C cancelada
    sem_limite      char(1) DEFAULT 'N',
    visita_hospitalar char(1) DEFAULT 'N',
    valor_visita    numeric(12,2) DEFAULT 0
);

-- Leitores biométricos conhecidos (chave = id do sensor)
CREATE TABLE leitor_biometrico (
    id_leitor_biometrico serial PRIMARY KEY,
    nome            varchar(100),
    chave           varchar(100),
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30)
);

-- Registro de ocorrências (alertas e erros)
CREATE TABLE ocorrencia (
    id_ocorrencia   serial PRIMARY KEY,
    tipo            varchar(20),
    codigo          varchar(50),
    origem          varchar(100),
    rotina          varchar(100),
    mensagem        text,
    id_pessoa       integer,
    extra           text,
    id_empresa      integer,
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date DEFAULT current_date,
    hr_alteracao    varchar(30)
);

-- Documentos digitalizados da pessoa (formato antigo, em bytea)
CREATE TABLE pessoa_documentos (
    id_pessoa_documentos serial PRIMARY KEY,
    id_pessoa        integer,
    img_rg           bytea,
    img_cpf          bytea,
    img_certidao     bytea,
    img_endereco     bytea,
    img_contracheque bytea,
    img_estadocivil  bytea,
    login            varchar(50),
    ip               varchar(45),
    dt_alteracao     date,
    hr_alteracao     varchar(30)
);

-- Contribuintes (titular e dependentes na mesma matricula)
CREATE TABLE pessoas (
    id_pessoa            serial PRIMARY KEY,
    matricula            varchar(20),
    nome                 varchar(100),
    dt_nascimento        date,
    sexo                 varchar(1),
    situacao             varchar(1) DEFAULT 'A',
    situacao_auxiliar    integer DEFAULT 0,
    id_tipo_usuario      integer,
    id_secretaria        integer,
    id_cargo             integer,
    id_estado_civil      integer,
    cpf                  varchar(14),
    rg                   varchar(20),
    endereco             varchar(150),
    bairro               varchar(60),
    cidade               varchar(60),
    telefone             varchar(20),
    num_celular          varchar(20),
    email                varchar(100),
    tipo_comunicacao     varchar(1) DEFAULT 'N',
    senha                varchar(20) DEFAULT '',
    senha_data           date,
    solsalia_senha       varchar(1) DEFAULT '',
    biometrias_invalidas date,
    dt_gestante          date,
    valor_consignacao    numeric(12,2) DEFAULT 0,
    dt_consignacao       date,
    dt_libera_pericia    date,
    dt_libera_extracao   date,
    dt_recadastramento   date,
    dt_cadastro          date DEFAULT current_date,
    image                varchar(100),
    login                varchar(50),
    ip                   varchar(45),
    dt_alteracao         date,
    hr_alteracao         varchar(30)
);

-- Proventos mensais (matricula '0' e '9' marcam o processamento do mês)
CREATE TABLE pessoas_proventos (
    id_pessoas_proventos serial PRIMARY KEY,
    matricula       varchar(20),
    ano             integer,
    mes             integer,
    id_contrato_rh  integer,
    id_simulacao    integer,
    tipo            varchar(1),
    valor           numeric(12,2) DEFAULT 0,
    login           varchar(50),
    ip              varchar(45),
    dt_alteracao    date,
    hr_alteracao    varchar(30)
);

-- Prestadores (médicos, clínicas, laboratórios, hospitais...)
-- flags em 'S'/'N'; modo: 1 hospitalar, 2 consulta, 3 exames, 4 pronto atendimento, 5 procedimentos
CREATE TABLE prestador (
    id_prestador        serial PRIMARY KEY,
    nome                varchar(100),
    tipo_pessoa         varchar(1) DEFAULT 'F',
    endereco            varchar(150),
    situacao            varchar(1) DEFAULT 'A',
    modo                integer DEFAULT 2,
    categoria           varchar(10),
    especialidade       integer DEFAULT 0,
    especialidade2      integer DEFAULT 0,
    especialidade3      integer DEFAULT 0,
    especialidade4      integer DEFAULT 0,
    id_responsavel_financeiro integer DEFAULT 0,
    expirar             integer DEFAULT 0,
    ordem_classificacao_servicos varchar(1) DEFAULT 'A',
    faz_exame_consultorio       varchar(1) DEFAULT 'N',
    usa_grid                    varchar(1) DEFAULT 'N',
    usa_servico_principal       varchar(1) DEFAULT 'S',
    usa_autorizacao_hospitalar  varchar(1) DEFAULT 'N',
    internacao                  varchar(1) DEFAULT 'N',
    dentista                    varchar(1) DEFAULT 'N',
    fisioterapeuta              varchar(1) DEFAULT 'N',
    nutricionista               varchar(1) DEFAULT 'N',
    pericia                     varchar(1) DEFAULT 'N',
    consulta_campanha           varchar(1) DEFAULT 'N',
    otorrino                    varchar(1) DEFAULT 'N',
    oftalmo                     varchar(1) DEFAULT 'N',
    laboratorio_analises_clinicas varchar(1) DEFAULT 'N',
    libera_digitacao_direta     varchar(1) DEFAULT 'N',
    libera_digitacao_offline    varchar(1) DEFAULT 'N',
    libera_restricoes_digitacao_rpj varchar(1) DEFAULT 'N',
    libera_correcoes            varchar(1) DEFAULT 'N',
    usa_log_local               varchar(1) DEFAULT 'N',
    dep_ir              varchar(20) DEFAULT '',
    limite_atendimentos integer DEFAULT 0,
    imagem_leitor       varchar(100),
    login               varchar(50),
    ip                  varchar(45),
    dt_alteracao        date,
    hr_alteracao        varchar(30)
);

-- Documentação do prestador (uma linha por prestador)
CREATE TABLE prestador_documentos (
    id_prestador_documentos serial PRIMARY KEY,
    id_prestador                    integer,
    situacao                        varchar(1),
    data_situacao                   date,
    vencimento                      date,
    telefone                        varchar(20),
    email                           varchar(100),
    observacao                      text,
    img_rg_contratosocial           bytea,
    img_cpf_cnpj                    bytea,
    img_crm                         bytea,
    img_titulo                      bytea,
    img_regularidade_municipal      bytea,
    img_regularidade_estadual       bytea,
    img_regularidade_federal        bytea,
    img_alvara_localizacao          bytea,
    img_alvara_sanitario            bytea,
    img_regularidade_tjt            bytea,
    img_regularidade_conta_bancaria bytea,
    img_regularidade_fgts           bytea,
    img_regularidade_cnes           bytea,
    img_termo                       bytea,
    img_aditamento                  bytea,
    img_oficio                      bytea,
    login                           varchar(50),
    ip                              varchar(45),
    dt_alteracao                    date,
    hr_alteracao                    varchar(30)
);

-- Serviços que cada prestador pode lançar
CREATE TABLE prestador_servicos (
    id_prestador_servicos serial PRIMARY KEY,
    id_prestador    integer,
    id_servico      integer
);

CREATE TABLE secretaria (
    id_secretaria   serial PRIMARY KEY,
    nome            varchar(100)
);

-- Tabela de serviços (consultas, exames, procedimentos, materiais)
CREATE TABLE servico (
    id_servico         serial PRIMARY KEY,
    descricao          varchar(200),
    cbhpm_capitulo     varchar(20),
    valor              numeric(12,2) DEFAULT 0,
    valor_prestador    numeric(12,2) DEFAULT 0,
    valor_contribuinte numeric(12,2) DEFAULT 0,
    valor_excedente    numeric(12,2) DEFAULT 0,
    teto_atendimentos  integer DEFAULT 0,
    ativo              varchar(1) DEFAULT 'S'
);

-- Configuração geral (uma linha)
CREATE TABLE setup (
    data_fechamento_sistema date,
    limite_anual_hospitalar numeric(12,2),
    limite_maximo_exames_analises_clinicas integer,
    limite_anual_consultas integer DEFAULT 12   -- consultas por ano antes de a consulta virar excedente (0 = sem limite)
);

-- Servidores de banco conhecidos (ClsEmpresa.LoadManager lê 'manager2')
CREATE TABLE setup_host (
    id_setup_host   serial PRIMARY KEY,
    name            varchar(50),
    host            varchar(100),
    host_user       varchar(50),
    host_port       varchar(10)
);

-- Situação auxiliar da matricula; tipo = situação principal (A/S/T)
CREATE TABLE situacao_matricula (
    id_situacao_matricula serial PRIMARY KEY,
    descricao       varchar(50),
    tipo            varchar(1)
);

CREATE TABLE tipo_usuario (
    id_tipo         integer PRIMARY KEY,
    descricao       varchar(50)
);

-- Arquivos (GED): documentos, fotos, prescrições, XML de NFS-e
CREATE TABLE upload (
    id_upload           serial PRIMARY KEY,
    id_tipo_upload      integer,
    id_tabela_vinculada integer,
    identificador       varchar(50),
    tipo                varchar(1),
    id_prestador        integer,
    arquivo             varchar(255),
    modo                integer,
    imagem              bytea,
    login               varchar(50),
    ip                  varchar(45),
    dt_alteracao        date,
    hr_alteracao        varchar(30),
    situacao            varchar(1),
    id_origem           varchar(50)
);

-- Usuários do programa; perfil: O operação (prestador), C cadastro, S suporte
CREATE TABLE usuario (
    id_usuario      serial PRIMARY KEY,
    login           varchar(50) UNIQUE NOT NULL,
    senha           varchar(50),
    nome            varchar(100),
    perfil          varchar(1) DEFAULT 'O',
    id_prestador    integer DEFAULT 0
);

-- Estações de trabalho e o leitor ligado a cada uma
CREATE TABLE workstation (
    id_workstation       serial PRIMARY KEY,
    nome                 varchar(100),
    ip                   varchar(45),
    id_leitor_biometrico integer DEFAULT 0,
    login                varchar(50),
    dt_alteracao         date,
    hr_alteracao         varchar(30)
);

-- equipe do atendimento hospitalar: P1 e P2 médicos, A1 e A2 auxiliares, AN anestesista
CREATE TABLE atendimento_equipe (
    id_atendimento_equipe serial PRIMARY KEY,
    id_atendimento bigint NOT NULL,
    id_medico integer NOT NULL,
    funcao varchar(2) NOT NULL
);

-- SMS enviados: situacao E enviado, F falhou
CREATE TABLE sms_enviado (
    id_sms serial PRIMARY KEY,
    id_cliente integer,
    id_referencia bigint DEFAULT 0,
    remetente varchar(100),
    destino varchar(20),
    mensagem text,
    situacao char(1),
    retorno varchar(200),
    dt_alteracao date,
    hr_alteracao time
);

-- ---------------------------------------------------------------------
-- Linhas iniciais
-- ---------------------------------------------------------------------

INSERT INTO estado_civil (descricao) VALUES
    ('Solteiro(a)'), ('Casado(a)'), ('Divorciado(a)'), ('Viúvo(a)'), ('União Estável');

-- 2 = titular; os demais são vinculados à matricula do titular
INSERT INTO tipo_usuario (id_tipo, descricao) VALUES
    (1, 'Dependente'), (2, 'Titular'), (3, 'Agregado');

INSERT INTO secretaria (nome) VALUES
    ('Administração'), ('Educação'), ('Saúde'), ('Fazenda'), ('Obras'), ('Assistência Social');

INSERT INTO cargos (nome) VALUES
    ('Agente Administrativo'), ('Professor'), ('Médico'), ('Enfermeiro'), ('Motorista'), ('Auxiliar de Serviços Gerais');

-- A ativo, S suspenso, T temporário
INSERT INTO situacao_matricula (descricao, tipo) VALUES
    ('Ativo', 'A'), ('Aposentado', 'A'), ('Pensionista', 'A'),
    ('Exonerado', 'S'), ('Licença Interesse', 'S'), ('Falecido', 'S'),
    ('Desvinculado', 'S'), ('Divorcio/Separação', 'S'), ('Titular Suspenso', 'S'),
    ('Contrato Temporário', 'T');

-- nenhum período fechado ainda
INSERT INTO setup (data_fechamento_sistema, limite_anual_hospitalar, limite_maximo_exames_analises_clinicas)
    VALUES ('2000-01-01', 10000.00, 30);

-- Primeiro usuário (suporte): trocar a senha após o primeiro acesso
INSERT INTO usuario (login, senha, nome, perfil, id_prestador)
    VALUES ('admin', 'admin', 'Administrador', 'S', 0);
