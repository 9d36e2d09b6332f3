-- issue 5: ClsAtendimento, ClsSMS
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS autorizacao_remota bigint DEFAULT 0;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS autorizacao_hospitalar integer DEFAULT 0;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS dente integer DEFAULT 0;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS validacao_senha char(1) DEFAULT 'N';
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS justificativa varchar(200);
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS data_baixa date;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS data_alta date;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS dias_internacao integer DEFAULT 0;
ALTER TABLE atendimento ADD COLUMN IF NOT EXISTS valor_visita_hospitalar numeric(12,2) DEFAULT 0;
-- equipe do atendimento hospitalar: P1 e P2 médicos, A1 e A2 auxiliares, AN anestesista
CREATE TABLE IF NOT EXISTS atendimento_equipe (
  id_atendimento_equipe serial PRIMARY KEY,
  id_atendimento bigint NOT NULL,
  id_medico integer NOT NULL,
  funcao varchar(2) NOT NULL
);
-- guia de autorização hospitalar (situacao: A aberta, U utilizada, C cancelada)
ALTER TABLE hospitalar ADD COLUMN IF NOT EXISTS sem_limite char(1) DEFAULT 'N';
ALTER TABLE hospitalar ADD COLUMN IF NOT EXISTS visita_hospitalar char(1) DEFAULT 'N';
ALTER TABLE hospitalar ADD COLUMN IF NOT EXISTS valor_visita numeric(12,2) DEFAULT 0;
-- consultas por ano antes de a consulta virar excedente (0 = sem limite)
ALTER TABLE setup ADD COLUMN IF NOT EXISTS limite_anual_consultas integer DEFAULT 12;
-- SMS enviados: situacao E enviado, F falhou
CREATE TABLE IF NOT EXISTS sms_enviado (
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
