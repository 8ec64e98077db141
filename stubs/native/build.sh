#!/bin/sh
# Builds the native stand-ins (the card drivers and kernel32, see cards.h and kernel32.c) with gcc
# into OUTDIR, where Mono finds them beside the program: sh build.sh OUTDIR
set -e
out=${1:?usage: build.sh OUTDIR}
src=$(dirname "$0")
mkdir -p "$out"
for card in 8102 8132 8134 8144 8154 8158 8164 8174; do
  gcc -O2 -shared -fPIC -fvisibility=hidden -o "$out/$card.dll" "$src/cards.c" "$src/c$card.c" -lm -lpthread
  cp "$out/$card.dll" "$out/$card.DLL"    # the name the program's Load looks for (Dir is case-sensitive here)
done
cp "$out/8102.dll" "$out/8102x64.dll"      # the name HSL_Motion binds
gcc -O2 -shared -fPIC -fvisibility=hidden -o "$out/libkernel32.so" "$src/kernel32.c" -lpthread -ldl
