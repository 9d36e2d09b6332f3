#!/usr/bin/env bash
# Solsalia: ./solsalia.sh         compila e abre o programa (banco solsalia criado do esquema se faltar)
#           ./solsalia.sh test    compila e roda os testes num banco solsalia_test novo
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# o navegador substituto (stubs/Navegador/xdg-open) recebe os endereços e arquivos que o programa abre
export PATH="$PWD/stubs/Navegador:$PATH"
# o programa é do português do Brasil (datas dd/mm/aaaa, vírgula decimal): a cultura do Mono vem do LANG
cultura="LANG=pt_BR.UTF-8 DOTNET_CLI_UI_LANGUAGE=en"

inicia_postgres() {
  if ! pg_lsclusters -h | grep -q "^15 *main .*online"; then
    # com o cluster parado, a trava do socket é de um servidor que não se encerrou (máquina restaurada);
    # o pid dela pode ser agora de outro processo, e então o servidor não inicia
    rm -f /var/run/postgresql/.s.PGSQL.5432 /var/run/postgresql/.s.PGSQL.5432.lock
    pg_ctlcluster 15 main start
  fi
  su postgres -c "psql -tAc \"select 1 from pg_roles where rolname='solsalia'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"create role solsalia login password 'solsalia'\""
}

# cria_banco NOME ESQUEMA [recriar]
cria_banco() {
  if [ "${3:-}" = recriar ]; then su postgres -c "dropdb --if-exists $1"; fi
  if ! su postgres -c "psql -tAc \"select 1 from pg_database where datname='$1'\"" | grep -q 1; then
    su postgres -c "createdb -O solsalia -E LATIN1 --lc-collate=C --lc-ctype=C -T template0 $1"
    PGPASSWORD=solsalia psql -q -h localhost -U solsalia -d "$1" -v ON_ERROR_STOP=1 -f "$2" >/dev/null
  fi
}

inicia_postgres
if [ "${1:-}" = test ]; then
  banco=${SOLSALIA_TESTE_BANCO:-solsalia_test}
  export SOLSALIA_TESTE_CONEXAO="Host=localhost;Port=5432;Database=$banco;Username=solsalia;Password=solsalia;"
  export SOLSALIA_TESTE_TRANSP="Host=localhost;Port=5432;Database=${banco}_transp;Username=solsalia;Password=solsalia;"
  cria_banco "$banco" src/db/solsalia.sql recriar
  cria_banco "${banco}_transp" stubs/transp.sql recriar
  env $cultura xvfb-run -a dotnet test tests/Solsalia.Tests.vbproj -nologo --blame-hang-timeout 5m --blame-hang-dump-type none
else
  cria_banco solsalia src/db/solsalia.sql
  cria_banco solsalia_transp stubs/transp.sql
  dotnet build src/Solsalia.vbproj -nologo -v q
  # substitutos do provedor de SMS (porta 8095) e do servidor SMTP (porta 8025), ver App.config
  if ! (exec 3<>/dev/tcp/127.0.0.1/8095) 2>/dev/null; then
    dotnet build stubs/ProvedorSMS/ProvedorSMS.vbproj -nologo -v q
    nohup mono stubs/ProvedorSMS/bin/Debug/net48/ProvedorSMS.exe 8095 >/dev/null 2>&1 &
  fi
  if ! (exec 3<>/dev/tcp/127.0.0.1/8025) 2>/dev/null; then
    dpkg -s python3-aiosmtpd >/dev/null 2>&1 ||
      { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq python3-aiosmtpd >/dev/null; }
    # o python3 do Debian (pacote python3-aiosmtpd); as mensagens recebidas vão para o log
    nohup /usr/bin/python3 -u -m aiosmtpd -n -l 127.0.0.1:8025 >>/tmp/solsalia-emails.log 2>&1 &
  fi
  # impressora padrão: o cups-pdf imprime os comprovantes em ~/PDF
  if ! lpstat -d 2>/dev/null | grep -q PDF; then
    dpkg -s cups printer-driver-cups-pdf >/dev/null 2>&1 ||
      { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null; }
    pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
    sleep 1
    lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
    lpadmin -d PDF
  fi
  exe=src/bin/Debug/net48/Solsalia.exe
  if [ -n "${DISPLAY:-}" ]; then env $cultura mono "$exe"; else env $cultura xvfb-run -a mono "$exe"; fi
fi
