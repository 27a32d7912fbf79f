#!/bin/sh
# Registers the Access engine replacement (the OleDb provider on SQLite in this folder) in Mono's
# registry as the engine's installer does on Windows: a product key under
# HKLM\SOFTWARE\Classes\Installer\Products whose product name contains "Access database engine",
# which ESV1.Core's DBEngineCheckHelper.CheckForAccessDBEngine() looks for at start.
# Mono keeps HKLM in files: $MONO_REGISTRY_PATH (default /etc/mono/registry)/LocalMachine, one
# folder per key (in lower case), its values in values.xml. The value is named PRODUCTNAME because
# Mono finds value names only with their case and the check reads the upper-cased name.
set -e
key=${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/classes/installer/products/5d1a0e57e51d4c0ba11e5019be0e5a10
mkdir -p "$key"
cat > "$key/values.xml" <<'XML'
<values>
<value name="PRODUCTNAME" type="string">Access database engine (SQLite replacement, stubs/OleDb)</value>
</values>
XML
