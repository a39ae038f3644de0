#!/usr/bin/env bash
# Writes a Win32 .res file ($2) that holds the UTF-8 text of $1 as the page's string resource
# (type 0xEBB, id 101), the resource that ASP.NET's ReadStringResource loads.
set -e
n=$(wc -c < "$1")
le32() { printf "\\x$(printf %02x $(($1 & 255)))\\x$(printf %02x $(($1 >> 8 & 255)))\\x$(printf %02x $(($1 >> 16 & 255)))\\x$(printf %02x $(($1 >> 24 & 255)))"; }
mkdir -p "$(dirname "$2")"
{
  printf '\0\0\0\0\x20\0\0\0\xff\xff\0\0\xff\xff\0\0\0\0\0\0\0\0\0\0\0\0\0\0\0\0\0\0'
  le32 "$n"
  printf '\x20\0\0\0\xff\xff\xbb\x0e\xff\xff\x65\0\0\0\0\0\x30\0\0\0\0\0\0\0\0\0\0\0'
  cat "$1"
  head -c $(( (4 - n % 4) % 4 )) /dev/zero
} > "$2"
