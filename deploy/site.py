#!/usr/bin/env python3
"""Lays out the control panel's web site (deploy/web) or the monitor's (deploy/monitor) from the
build output, as a precompiled site.

    deploy/site.py [site folder]      (default: deploy/web, beside this script; a folder named
                                       "monitor" is laid out as the monitor's site)

Copies the page assemblies and everything they reference from their build folders into
<site>/bin, writes <site>/PrecompiledApp.config and one <site>/bin/<class>.compiled entry per
compiled page, user control, master page, theme and global.asax, and makes the folders the code
writes to. System.Web's BuildManager reads these entries instead of compiling markup, so the site
needs no .aspx/.ascx/.master files.

The virtual path of each entry is the AppRelativeVirtualPath that the compiled class sets (without
"~"); the few classes that set none get the path their markup and callers use (PATHS below).
Run it after building 001_ASP/src/App.vbproj (and 021_ASP/src/App.csproj for the C# pages), for
the monitor's site after building 148_ASP/src/App.vbproj and the web services (219, 220).
"""
import glob
import os
import re
import shutil
import sys

ROOT = os.path.dirname(os.path.dirname(os.path.abspath(__file__)))
SITE = os.path.abspath(sys.argv[1]) if len(sys.argv) > 1 else os.path.join(ROOT, "deploy", "web")
MONITOR = os.path.basename(SITE) == "monitor"

# Page assemblies: (assembly name, build folder, source files holding its ASP classes).
ASSEMBLIES = [
    ("App_Web_SolneZa", "001_ASP/src/bin/Debug",
     [f for f in glob.glob(os.path.join(ROOT, "[0-9][0-9][0-9]_ASP/src/**/*.vb"), recursive=True)
      if "/148_ASP/" not in f]
     + glob.glob(os.path.join(ROOT, "011_WebGameHosting/src/*.vb"))
     + glob.glob(os.path.join(ROOT, "035_WebGameHosting/src/*.vb"))
     + glob.glob(os.path.join(ROOT, "110_WebGameHosting/src/ASP/*.vb"))),
    ("App_Web_SolneZa_CSharp", "021_ASP/src/bin/Debug",
     glob.glob(os.path.join(ROOT, "021_ASP/src/*.cs"))),
]

# Build folders of assemblies that the site loads by name only (web.config's DatabaseClass).
BY_NAME = ["201_SolneZaDatabaseProvidersMySql/src/bin/Debug"]

if MONITOR:
    # The monitor's site: its upload page (148) and the web services its .asmx files name (219, 220).
    ASSEMBLIES = [("App_Web_Monitor", "148_ASP/src/bin/Debug", glob.glob(os.path.join(ROOT, "148_ASP/src/*.vb")))]
    BY_NAME += ["220_SolneZaMonitorStandardWebService/src/bin/Debug", "219_SolneZaMonitorGameHostingWebServ/src/bin/Debug"]

# Classes whose generated code sets no AppRelativeVirtualPath: the path their markup and callers use.
PATHS = {
    "interface_gamehosting_usercontrols_gamedetails_ascx": "/Interface/GameHosting/UserControls/GameDetails.ascx",
    "interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx": "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx",
    "interface_gamehosting_servicetaskredirect": "/Interface/GameHosting/ServiceTaskRedirect.aspx",
    "global_asax": "/global.asax",
}

CLASS_RE = re.compile(r"^\s*(?:<[^>]*>\s*)?(?:(?:Partial|Public|Friend|partial|public|internal)\s+)*(?:Class|class)\s+@?(\w+)", re.M)
PATH_RE = re.compile(r'AppRelativeVirtualPath\s*=\s*"~(/[^"]+)"')
NAMESPACE_RE = re.compile(r"^\s*(?:Namespace|namespace)\s+(?:Global\.)?(ASP)\b", re.M)


def compiled_classes(files):
    """Maps each ASP class declared in the files to its virtual path and result type."""
    found = {}
    for path in files:
        with open(path, encoding="utf-8-sig", errors="replace") as f:
            text = f.read()
        if not NAMESPACE_RE.search(text):
            continue
        for m in CLASS_RE.finditer(text):
            name = m.group(1)
            if not re.match(r"^(interface_|userfiles_|public_|app_themes_|global_asax$|default_aspx$|neatupload_|MVC$)", name):
                continue
            end = CLASS_RE.search(text, m.end())
            vpath = PATH_RE.search(text, m.end(), end.start() if end else len(text))
            if vpath:
                found[name] = vpath.group(1)
            else:
                found.setdefault(name, None)
    entries = {}
    for name, vpath in found.items():
        if name == "MVC":
            vpath = "/App_Themes/MVC"
        vpath = vpath or PATHS.get(name)
        if vpath is None:
            raise SystemExit("site.py: no virtual path for ASP.%s" % name)
        entries[name] = (vpath, "8" if name == "global_asax" else "3")
    return entries


def main():
    bindir = os.path.join(SITE, "bin")
    os.makedirs(bindir, exist_ok=True)
    for old in glob.glob(os.path.join(bindir, "*.compiled")):
        os.remove(old)
    written = 0
    copied = set()
    for assembly, outdir, files in ASSEMBLIES:
        outdir = os.path.join(ROOT, outdir)
        if not os.path.exists(os.path.join(outdir, assembly + ".dll")):
            print("site.py: %s.dll not built (%s), skipped" % (assembly, outdir), file=sys.stderr)
            continue
        for dll in glob.glob(os.path.join(outdir, "*.dll")) + glob.glob(os.path.join(outdir, "*.pdb")):
            # A later build folder holds copies of the earlier assemblies: the first copy wins.
            if os.path.basename(dll) not in copied:
                shutil.copy2(dll, bindir)
                copied.add(os.path.basename(dll))
        for name, (vpath, result_type) in sorted(compiled_classes(files).items()):
            with open(os.path.join(bindir, name + ".compiled"), "w", encoding="utf-8") as f:
                f.write('<preserve resultType="%s" virtualPath="%s" assembly="%s" type="ASP.%s" />\n'
                        % (result_type, vpath, assembly, name))
            written += 1
            if vpath == "/Default.aspx":
                # The host maps "/" to its default document "default.aspx" only where that file
                # exists; its content is never read (the compiled entry wins, and under
                # MONO_IOMAP=all, as the site runs, virtual paths match in any case).
                open(os.path.join(SITE, "default.aspx"), "w").close()
    for outdir in BY_NAME:
        for dll in glob.glob(os.path.join(ROOT, outdir, "*.dll")):
            if not os.path.exists(os.path.join(bindir, os.path.basename(dll))):
                shutil.copy2(dll, bindir)
    if not MONITOR:
        # SolneZa.SDK.Web's Theme reads the selected system theme's Theme.config (none in the source).
        theme = os.path.join(SITE, "themes", "system", "Default", "Theme.config")
        os.makedirs(os.path.dirname(theme), exist_ok=True)
        if not os.path.exists(theme):
            open(theme, "w").close()
        # Folders the code writes to: ~/Temp (Global.asax copies the shared assemblies there) and
        # ~/App_Data/TicketAttachments (227 SupportTicketAttachment saves attachments there).
        for folder in ("Temp", os.path.join("App_Data", "TicketAttachments")):
            os.makedirs(os.path.join(SITE, folder), exist_ok=True)
    with open(os.path.join(SITE, "PrecompiledApp.config"), "w", encoding="utf-8") as f:
        f.write('<precompiledApp version="2" updatable="false"/>\n')
    print("site.py: %d compiled entries in %s" % (written, bindir))


if __name__ == "__main__":
    main()
