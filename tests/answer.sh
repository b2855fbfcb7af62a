# answer the next dialogs: each argument is "TITLE:KEYS" where KEYS is "type TEXT" or a key name
for a in "$@"; do
  t=${a%%:*}; k=${a#*:}; W=
  while [ -z "$W" ]; do sleep 0.3; W=$(for w in $(xdotool search --name . 2>/dev/null); do [ "$(xdotool getwindowname $w)" = "$t" ] && [ "$w" != "$LAST" ] && echo $w; done | head -1); done
  LAST=$W; sleep 0.3; xdotool windowfocus --sync $W
  case "$k" in type\ *) xdotool type "${k#type }"; xdotool key Return;; *) xdotool key $k;; esac
  while xdotool getwindowname $W >/dev/null 2>&1; do sleep 0.2; done
done
