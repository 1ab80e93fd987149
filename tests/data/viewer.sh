#!/bin/sh
# Stands in for the help viewer in the tests: writes down the page it is asked to open.
printf '%s\n' "$1" > "$VIEWER_RECORD"
