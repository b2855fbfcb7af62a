# Answers the dialogs that a click shows, in order. Each argument is TITLE:ANSWER, where ANSWER is
# "type TEXT" (typed, then Return) or xdotool key names (Return for OK or Yes, "Tab Return" for No).
# A closed dialog's window may stay mapped until the next one, so only windows new since the start
# count; it says ready once it knows them. Exits 0 once every dialog has been answered.
shown() { xdotool search --onlyvisible --name . 2>/dev/null; }
seen=" $(shown | tr '\n' ' ') "
echo ready
for a in "$@"; do
  title=${a%%:*} answer=${a#*:} w=
  while [ -z "$w" ]; do
    sleep 0.3
    for id in $(shown); do
      case "$seen" in *" $id "*) continue ;; esac
      [ "$(xdotool getwindowname "$id")" = "$title" ] && w=$id && break
    done
  done
  seen="$seen$w "
  sleep 0.3
  xdotool windowfocus --sync "$w"
  case "$answer" in
    type\ *) xdotool type "${answer#type }"; xdotool key Return ;;
    *) xdotool key $answer ;;
  esac
done
