#!/usr/bin/env bash
# Starts Clip Reader on this machine: installs the Debian packages it needs when they are missing,
# builds when needed, lays out run/ (git-ignored) as the stand-in for the Windows install folder,
# starts the CUPS PDF printer when no printer is set and the SMTP stand-in, then runs
# MONO_IOMAP=all mono "Clip Reader.exe" from run/, under Xvfb when there is no display.
#   bash stubs/start.sh          all of that
#   bash stubs/start.sh layout   all but running the program (the tests run from run/)
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
work="$root/run"
bin="$root/src/bin/Debug/net48"

packages="mono-complete procps xvfb xauth x11-utils espeak-ng alsa-utils lame cups printer-driver-cups-pdf python3-aiosmtpd openssl gcc"
installed=$(dpkg-query -W -f='${Status} ${Package}\n' $packages 2>/dev/null | grep -c '^install ok installed' || true)
if [ "$installed" -ne "$(wc -w <<<"$packages")" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $packages
fi

# Build when a source file is newer than the program.
if [ ! -f "$bin/Clip Reader.exe" ] || [ -n "$(find "$root/src" "$root/stubs" -type f -newer "$bin/Clip Reader.exe" -not -path '*/bin/*' -not -path '*/obj/*' | head -1)" ]; then
  dotnet build "$root/src/ClipReader.vbproj"
  dotnet build "$root/stubs/Repeater/Repeater.vbproj"
fi

# The install folder: real folders under C:/, where Mono's MONO_IOMAP puts file opens, with links
# under the literal Windows names that Directory.Exists and Directory.GetFiles look for. The files
# that File.Exists looks for live under their literal names, and links in the folders under C:/
# point at them, so both ways of naming reach the same file before and after it is made.
mkdir -p "$work/C:/Program Files/Clip Reader/Files" "$work/C:/Program Files/Clip Reader/Bookmarks" \
         "$work/C:/Program Files/Windows Media Player" "$work/C:/Temp"
for folder in "Program Files/Clip Reader/Files" "Program Files/Clip Reader/Bookmarks" \
              "Program Files/Windows Media Player" "Temp"; do
  ln -sfn "C:/$folder" "$work/C:\\${folder//\//\\}"
done
for file in "Program Files/Clip Reader/crdntl.txt" "Program Files/Clip Reader/Appointments.txt" \
            "Program Files/Clip Reader/Bookmarks/small.wav" "Program Files/Clip Reader/Bookmarks/Temp.wav" \
            "Program Files/Clip Reader/Bookmarks/extract.wav"; do
  up=$(sed 's#[^/]*/#../#g; s#[^/]*$##' <<<"C:/$file")
  ln -sfn "$up"'C:\'"${file//\//\\}" "$work/C:/$file"
done
cp -a "$bin/." "$work/"
# Shell checks that C:\Program Files\Clip Reader\Repeater.exe exists under that literal name and
# Mono then needs it executable at C:/...; it runs from the working folder, where its repeat box,
# a copy of xmessage named Repeater, stands.
install -m 755 "$root/stubs/Repeater/bin/Debug/net48/Repeater.exe" "$work/C:/Program Files/Clip Reader/Repeater.exe"
ln -sfn "C:/Program Files/Clip Reader/Repeater.exe" "$work/C:\\Program Files\\Clip Reader\\Repeater.exe"
install -m 755 /usr/bin/xmessage "$work/Repeater"

# The media player: the Windows Media Player folder is there, and as Mono starts an opened file at
# its Windows path less the drive letter, links to stubs/media-player/play stand at those paths.
mkdir -p "/Program Files/Clip Reader/Bookmarks"
for wav in small Temp extract; do
  ln -sfn "$root/stubs/media-player/play" "/Program Files/Clip Reader/Bookmarks/$wav.wav"
done

# The printer: CUPS with the PDF printer, whose files land in ~/PDF.
if ! lpstat -d 2>/dev/null | grep -q 'system default destination:'; then
  pgrep -x cupsd >/dev/null || cupsd
  for try in 1 2 3 4 5 6 7 8 9 10; do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 1; done
  lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E
  lpadmin -d PDF
fi

# The mail server: stubs/smtp, with a certificate for localhost put in Mono's store of trusted
# certificates (cert-sync passes over ECDSA certificates).
if ! (exec 3<>/dev/tcp/127.0.0.1/587) 2>/dev/null; then
  mkdir -p "$work/smtp"
  if [ ! -f "$work/smtp/cert.pem" ]; then
    openssl req -x509 -newkey ec -pkeyopt ec_paramgen_curve:prime256v1 -nodes -days 3650 \
      -keyout "$work/smtp/key.pem" -out "$work/smtp/cert.pem" -subj /CN=localhost \
      -addext subjectAltName=DNS:localhost,IP:127.0.0.1 2>/dev/null
  fi
  mkdir -p /usr/share/.mono/new-certs/Trust
  cp "$work/smtp/cert.pem" "/usr/share/.mono/new-certs/Trust/$(openssl x509 -hash -noout -in "$work/smtp/cert.pem").0"
  /usr/bin/python3 "$root/stubs/smtp/smtp.py" "$work/mail" "$work/smtp/cert.pem" "$work/smtp/key.pem" >"$work/smtp/log" 2>&1 &
  for try in 1 2 3 4 5 6 7 8 9 10; do (exec 3<>/dev/tcp/127.0.0.1/587) 2>/dev/null && break; sleep 1; done
fi

[ "${1:-}" = layout ] && exit 0
cd "$work"
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  exec mono "Clip Reader.exe"
fi
exec xvfb-run -a -s "-screen 0 1920x1200x24" mono "Clip Reader.exe"
