#!/bin/sh
# Help viewer for MONO_HELP_VIEWER: Mono's Help.ShowHelp passes "<file.chm>" or "<file.chm>::/<keyword>"; this opens it in xchm, a keyword at its page <keyword>.htm.
# Without wx's MIME lookup switched off, xchm takes .htm pages for XHTML and shows their source.
export wx_filesys_no_mimetypesmanager=1
# Where the set locale (e.g. LANG=de_DE.UTF-8) is not installed, xchm would stop at a message box.
[ -z "$(locale 2>&1 >/dev/null)" ] || export LC_ALL=C.UTF-8
case "$1" in
  *::*) exec xchm "file:${1%%::*}#xchm:/${1#*::/}.htm" ;;
  *) exec xchm "$1" ;;
esac
