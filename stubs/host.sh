# Stand-in for the Windows desktop and its printer. Sourced by tests/run.sh and the README's start command: installs Mono, Xvfb, CUPS with its PDF
# printer and the tools the stand-ins use when they are missing, starts Xvfb at 1280x1024 with
# the window manager openbox and cupsd, and makes the PDF printer the default.
if ! command -v mono >/dev/null || ! command -v openbox >/dev/null || ! command -v cupsd >/dev/null; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends \
        mono-complete xvfb xauth openbox cups printer-driver-cups-pdf xdotool imagemagick x11-apps x11-utils poppler-utils >/dev/null
fi
export DISPLAY=${DISPLAY:-:99} MONO_IOMAP=all PATH="$PWD/stubs/bin:$PATH"
if ! xdpyinfo >/dev/null 2>&1 && ! xdotool getdisplaygeometry >/dev/null 2>&1; then
    Xvfb "$DISPLAY" -screen 0 1280x1024x24 >/dev/null 2>&1 &
    sleep 2
fi
pgrep -x openbox >/dev/null || { openbox >/dev/null 2>&1 & sleep 1; }
pgrep -x cupsd >/dev/null || { cupsd; sleep 2; }
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
