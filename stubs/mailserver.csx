// Stand-in for the mail server's eight services (SMTP, IMAP, MTA, POP, Postoffice "SF", HTTPMail,
// POP Retrieval "POPC", List server "LS"). They can't be had here and are not rebuilt: this does only
// what PelraDor reads from them, the log folders each service registers and the lines it writes to
// today's activity and debug logs. Run it with Mono's C# shell, with MONO_REGISTRY_PATH set as for
// the program:
//   csharp stubs/mailserver.csx -- setup FOLDER
//   csharp stubs/mailserver.csx -- log SERVICE activity|debug "LINE"
using System.IO;
using Microsoft.Win32;

// The key each service registers, as FrmActivity looks it up by ServiceType (POP Retrieval reads POP's).
var keys = new Dictionary<string, string> {
    { "SMTP", @"Connectors\SMTP" }, { "LS", @"Connectors\LS" }, { "SF", @"Connectors\SF" }, { "POPC", @"Connectors\POP" },
    { "IMAP", @"Services\IMAP" }, { "POP", @"Services\POP" }, { "HTTPMAIL", @"Services\HTTPMAIL" }, { "MTA", @"Agents\MTA" } };
var root = @"HKEY_LOCAL_MACHINE\SOFTWARE\CylaTia\CylaTia\";

if (Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") == null) {
    print("set MONO_REGISTRY_PATH first, so that Mono's machine-wide registry stays untouched");
    Environment.Exit(2);
} else if (Args.Length == 2 && Args[0] == "setup") {
    foreach (var service in keys) {
        var folder = Path.GetFullPath(Path.Combine(Args[1], service.Key));
        Registry.SetValue(root + service.Value, "Activity Log Directory", Directory.CreateDirectory(Path.Combine(folder, "activity")).FullName);
        Registry.SetValue(root + service.Value, "Debug Log File Directory", Directory.CreateDirectory(Path.Combine(folder, "debug")).FullName);
        print(service.Key + ": " + folder);
    }
} else if (Args.Length == 4 && Args[0] == "log" && keys.ContainsKey(Args[1]) && (Args[2] == "activity" || Args[2] == "debug")) {
    var debug = Args[2] == "debug";
    var folder = (string) Registry.GetValue(root + keys[Args[1]], debug ? "Debug Log File Directory" : "Activity Log Directory", null);
    var prefix = Args[1] == "SF" ? "POC" : Args[1] == "HTTPMAIL" ? "HTTP" : Args[1];
    var file = Path.Combine(folder, prefix + (debug ? "-Debug-" : "-Activity-") + DateTime.Now.ToString("yyMMdd") + ".log");
    File.AppendAllText(file, Args[3] + "\r\n");
    print(file);
} else {
    print("usage: csharp stubs/mailserver.csx -- setup FOLDER | log SERVICE activity|debug LINE");
    Environment.Exit(2);
}
