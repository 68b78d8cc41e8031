#!/usr/bin/env bash
# Stand-in for the Windows MIME database (HKEY_CLASSES_ROOT\MIME\Database\Content Type\<type>,
# value Extension) that Tools.HTTP.getMimeTypeExtension reads. Fills Mono's registry from
# /etc/mime.types (package media-types): one key per type that has an extension, the first
# extension with its dot. Mono keeps ClassesRoot under its machine store (MONO_REGISTRY_PATH, or
# /etc/mono/registry), one folder per key (lower-case) holding values.xml. Safe to run again.
set -eu
types=${MIME_TYPES_FILE:-/etc/mime.types}
root="${MONO_REGISTRY_PATH:-/etc/mono/registry}/ClassesRoot/mime/database/content type"
list=$(awk '!/^[ \t]*#/ && NF > 1 { t = tolower($1); if (!(t in seen)) { seen[t] = 1; print t "\t" tolower($2) } }' "$types")
mkdir -p "$root"
cd "$root"
printf '%s\n' "$list" | cut -f1 | xargs -d '\n' mkdir -p
printf '%s\n' "$list" | awk -F '\t' '{
  f = $1 "/values.xml"
  printf "<values>\n<value name=\"Extension\"\ntype=\"string\">.%s</value>\n</values>\n", $2 > f
  close(f)
}'
