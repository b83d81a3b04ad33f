#!/usr/bin/env bash
# Stand-in for the sound card: on a machine without one (no /proc/asound/cards, or none listed),
# ALSA's null device becomes the default PCM in /etc/asound.conf, so that Mono (through libasound)
# plays every WAV into nothing and returns at once.
# A machine with a sound card is left as it is. Package: libasound2 (comes with Mono).
set -eu
if ! grep -q '[0-9]' /proc/asound/cards 2>/dev/null && ! grep -qs 'type null' /etc/asound.conf; then
  printf 'pcm.!default { type null }\n' > /etc/asound.conf
fi
