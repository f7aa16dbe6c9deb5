#!/bin/sh
# Stand-in for Windows: every Windows has the key HKLM\SOFTWARE\Microsoft\Windows\CurrentVersion\Run
# that the run-at-startup box writes to; Mono's file-backed registry (a lower-case folder a key)
# does not, so this creates it. Writing there needs root, as HKLM needs an administrator on Windows.
mkdir -p /etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/run
