# Sourced by run.sh and tests/run.sh: a PDF printer queue (so the program's printing paths find a printer), the SQL
# Server stand-in on PostgreSQL, and the environment the program runs in under Mono.
lpstat -r 2>/dev/null | grep -q "is running" || /usr/sbin/cupsd
for i in $(seq 50); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 0.1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF 2>/dev/null
source "$(dirname "${BASH_SOURCE[0]}")/stubs/SqlServer/start.sh"
export MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled
export EVLETO_PRINT_DIR=${EVLETO_PRINT_DIR:-/tmp/evleto-prints} EVLETO_EXPORT_DIR=${EVLETO_EXPORT_DIR:-/tmp/evleto-exports}
# The master database DATABASE3 and the registration fallback CineView, when they don't exist yet (error 1801).
for f in "$(dirname "${BASH_SOURCE[0]}")"/src/sql/*.sql; do
  SQLFILE="$f" csharp -r:System.Data -e '
    var c = new System.Data.SqlClient.SqlConnection("Data Source=.;Initial Catalog=master;Integrated Security=True"); c.Open();
    try { foreach (var b in System.Text.RegularExpressions.Regex.Split(System.IO.File.ReadAllText(Environment.GetEnvironmentVariable("SQLFILE")), @"^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline))
            if (b.Trim() != "") new System.Data.SqlClient.SqlCommand(b, c).ExecuteNonQuery();
    } catch (System.Data.SqlClient.SqlException e) { if (e.Number != 1801) throw; }'
done
