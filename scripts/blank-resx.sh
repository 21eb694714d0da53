#!/bin/bash
# Writes FORM.resx beside FORM.Designer.vb with the image keys the designer reads through
# resources.GetObject, each pointing at the shared blank placeholder (Common/blank.png).
# Usage: scripts/blank-resx.sh path/to/Form.Designer.vb [path/to/Form.resx]
designer=$1
out=${2:-$(echo "$designer" | sed -E 's/\.[Dd]esigner\.vb$/.resx/')}
root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
rel=$(realpath --relative-to="$(dirname "$out")" "$root/Common/blank.png" | tr '/' '\\')
{ echo '<?xml version="1.0" encoding="utf-8"?>'
  echo '<root>'
  echo '  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>'
  echo '  <resheader name="version"><value>2.0</value></resheader>'
  echo '  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>'
  echo '  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>'
  echo '  <assembly alias="System.Windows.Forms" name="System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089" />'
  for k in $(grep -oE 'resources.GetObject\("[^"]+"\)' "$designer" | sed -E 's/.*\("([^"]+)"\)/\1/' | sort -u); do
    echo "  <data name=\"$k\" type=\"System.Resources.ResXFileRef, System.Windows.Forms\"><value>$rel;System.Drawing.Bitmap, System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a</value></data>"
  done
  echo '</root>'; } > "$out"
