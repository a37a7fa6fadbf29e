#!/usr/bin/env bash
# Stand-in for a part of Windows: the key HKCU\Software\Microsoft\Windows\CurrentVersion\Run, which every
# Windows has and Mono's registry lacks. Creates it, empty, in Mono's registry of the current HOME (Mono keeps
# a key as a folder named in lower case), so that AppDelayer's Save can set and delete its Run value there.
# Harmless when the key is already there.
mkdir -p "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
