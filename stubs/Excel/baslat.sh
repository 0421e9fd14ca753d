#!/bin/bash
# Excel stand-in (stubs/Programlar/EXCEL.EXE runs it): only built here.
set -e
dotnet build "$(cd "$(dirname "$0")" && pwd)/Excel.vbproj" -nologo -v q > /dev/null
