// Stand-in for the NBio fingerprint reader (the NBioBSP COM object that NSDK.vb drives). There is
// no COM under Mono, so NSDK_Ini creates this class instead. A "capture" reads the finger from a
// text file (path in the environment variable DTPV_HUELLA, else dtpv-huella.txt in the temp
// folder): the template typed as minutiae "x,y,angle" separated by blanks or ';'. No file means
// no finger on the reader (error 0x0204, timeout). The search database (AddFIR, RemoveUser,
// IdentifyUser, Save/LoadDBToFile) is kept in memory and matches by minutiae: both prints are
// centred on their centroid and a point matches one within 8 units and 20 degrees; the score is
// matched points over the larger print, and security level n (1-9) needs 20 + 7n percent.
namespace NBioBSPCOMLib {
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Globalization;
    using System.IO;
    using System.Linq;
    using System.Text;

    public class LectorHuellas : NBioBSP, IDevice, IExtraction, IMatching, IFPData, INSearch {
        const string PREFIJO = "SFIR:";
        int error; string descripcion = "";
        string firCapturado = "";
        int usuario;
        readonly List<KeyValuePair<int, string>> db = new List<KeyValuePair<int, string>>();

        void Ok() { error = 0; descripcion = ""; }
        void Fallo(int codigo, string texto) { error = codigo; descripcion = texto; }

        public static string ArchivoCaptura() {
            var v = Environment.GetEnvironmentVariable("DTPV_HUELLA");
            return string.IsNullOrEmpty(v) ? Path.Combine(Path.GetTempPath(), "dtpv-huella.txt") : v;
        }

        // Minutiae of a typed template, or null when the text holds none.
        public static double[][] Puntos(string texto) {
            var r = new List<double[]>();
            foreach (var p in texto.Split(new[] { ' ', ';', '\n', '\r', '\t' }, StringSplitOptions.RemoveEmptyEntries)) {
                var c = p.Split(',');
                double x, y, a;
                if (c.Length != 3 || !double.TryParse(c[0], NumberStyles.Float, CultureInfo.InvariantCulture, out x)
                    || !double.TryParse(c[1], NumberStyles.Float, CultureInfo.InvariantCulture, out y)
                    || !double.TryParse(c[2], NumberStyles.Float, CultureInfo.InvariantCulture, out a)) return null;
                r.Add(new[] { x, y, a });
            }
            return r.Count == 0 ? null : r.ToArray();
        }

        // The minutiae as typed, culture-invariant: "x,y,angle;x,y,angle".
        static string Texto(double[][] p) {
            return string.Join(";", p.Select(q => string.Join(",", q.Select(v => v.ToString(CultureInfo.InvariantCulture)))));
        }

        static string Codificar(double[][] p) {
            return PREFIJO + Convert.ToBase64String(Encoding.UTF8.GetBytes(Texto(p)));
        }

        static double[][] Decodificar(object fir) {
            var s = fir as string;
            if (s == null || !s.StartsWith(PREFIJO)) return null;
            try { return Puntos(Encoding.UTF8.GetString(Convert.FromBase64String(s.Substring(PREFIJO.Length)))); }
            catch (FormatException) { return null; }
        }

        static double[][] Centrar(double[][] p) {
            double cx = p.Average(q => q[0]), cy = p.Average(q => q[1]);
            return p.Select(q => new[] { q[0] - cx, q[1] - cy, q[2] }).ToArray();
        }

        // Percentage of minutiae of the two prints that pair up.
        public static int Puntuacion(double[][] a, double[][] b) {
            a = Centrar(a); b = Centrar(b);
            var usados = new bool[b.Length];
            int n = 0;
            foreach (var p in a) {
                for (int i = 0; i < b.Length; i++) {
                    double da = Math.Abs(p[2] - b[i][2]) % 360; if (da > 180) da = 360 - da;
                    if (!usados[i] && Math.Abs(p[0] - b[i][0]) <= 8 && Math.Abs(p[1] - b[i][1]) <= 8 && da <= 20) { usados[i] = true; n++; break; }
                }
            }
            return 100 * n / Math.Max(a.Length, b.Length);
        }

        void Capturar() {
            firCapturado = "";
            var f = ArchivoCaptura();
            if (!File.Exists(f)) { Fallo(0x0204, "No hay dedo en el lector (" + f + ")"); return; }
            var p = Puntos(File.ReadAllText(f));
            if (p == null) { Fallo(0x0205, "Huella no valida en " + f); return; }
            firCapturado = Codificar(p);
            Ok();
        }

        // NBioBSP
        public IDevice Device { get { return this; } }
        public IExtraction Extraction { get { return this; } }
        public IMatching Matching { get { return this; } }
        public IFPData FPData { get { return this; } }
        public INSearch NSearch { get { return this; } }
        /// <summary>
        /// This stub does nothing with the path, while the NBioBSP method loads a skin resource for
        /// its capture windows.
        /// </summary>
        public void SetSkinResource(string bszSkinPath) { }
        public void add_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value) { }
        public void remove_OnEnrollEvent(_INBioBSPEvents_OnEnrollEventEventHandler value) { }
        public void add_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value) { }
        public void remove_OnCaptureEvent(_INBioBSPEvents_OnCaptureEventEventHandler value) { }

        // Shared by the interfaces
        public int ErrorCode { get { return error; } }
        public string ErrorDescription { get { return descripcion; } }
        public string TextEncodeFIR { get { return firCapturado; } }

        // IExtraction
        public void Enroll(object payload, object storedFIR) { Capturar(); }
        /// <summary>
        /// This stub ignores nPurpose, while in NBioBSP the value selects what the capture is for,
        /// such as verification, identification or enrollment.
        /// </summary>
        public void Capture(int nPurpose) { Capturar(); }

        // INSearch
        public int GetDataCountFromDB { get { return db.Count; } }
        public int UserID { get { return usuario; } }
        public int Count { get { return db.Count; } }
        public void AddFIR(object FIR, int nUserID) {
            if (Decodificar(FIR) == null) { Fallo(0x0206, "FIR no valido"); return; }
            db.Add(new KeyValuePair<int, string>(nUserID, (string)FIR)); Ok();
        }
        public void RemoveUser(int nUserID) { db.RemoveAll(k => k.Key == nUserID); Ok(); }
        public void IdentifyUser(object storedFIR, int nSecuLevel) {
            usuario = 0;
            var p = Decodificar(storedFIR);
            if (p == null) { Fallo(0x0206, "FIR no valido"); return; }
            int minimo = 20 + 7 * Math.Max(1, Math.Min(9, nSecuLevel)), mejor = -1;
            foreach (var k in db) {
                int s = Puntuacion(p, Decodificar(k.Value));
                if (s >= minimo && s > mejor) { mejor = s; usuario = k.Key; }
            }
            if (mejor < 0) Fallo(0x0603, "Identificacion fallida"); else Ok();
        }
        public void ClearDB() { db.Clear(); Ok(); }
        public void SaveDBToFile(string bszFilePath) {
            try { File.WriteAllLines(bszFilePath, db.Select(k => k.Key + "\t" + k.Value)); Ok(); }
            catch (Exception e) { Fallo(0x0101, e.Message); }
        }
        public void LoadDBFromFile(string bszFilePath) {
            try {
                db.Clear();
                foreach (var l in File.ReadAllLines(bszFilePath)) {
                    var c = l.Split('\t');
                    if (c.Length == 2) db.Add(new KeyValuePair<int, string>(int.Parse(c[0]), c[1]));
                }
                Ok();
            } catch (Exception e) { Fallo(0x0101, e.Message); }
        }
        object INSearch.this[int index] { get { return null; } }
        IEnumerator INSearch.GetEnumerator() { return db.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return db.GetEnumerator(); }
        int INSearch.MaxCandidatenumber { get; set; }
        int INSearch.get_CheckDataExistFromDB(int u, int f, int s) { return db.Any(k => k.Key == u) ? 1 : 0; }
        void INSearch.RemoveData(int u, int f, int s) { RemoveUser(u); }
        void INSearch.SearchData(object storedFIR) { IdentifyUser(storedFIR, 5); }
        void INSearch.ImportIndexSearchDB(string bszFilePath) { LoadDBFromFile(bszFilePath); }

        // IDevice: one reader, always there
        public void Open(int nDeviceID) { Ok(); }
        public void Close(int nDeviceID) { }
        public void Enumerate() { Ok(); }
        int IDevice.EnumCount { get { return 1; } }
        int IDevice.this[int nIndex] { get { return 255; } }
        int IDevice.OpenedDeviceID { get { return 255; } }
        int IDevice.get_GetDeviceName(int d) { return 0; }
        int IDevice.get_GetDeviceNumber(int d) { return 0; }
        int IDevice.get_MakeDeviceID(int n, int m) { return 255; }
        int IDevice.get_ImageWidth(int d) { return 0; }
        int IDevice.get_ImageHeight(int d) { return 0; }
        int IDevice.get_Brightness(int d) { return 0; }
        void IDevice.set_Brightness(int d, int v) { }
        int IDevice.get_Contrast(int d) { return 0; }
        void IDevice.set_Contrast(int d, int v) { }
        int IDevice.get_Gain(int d) { return 0; }
        void IDevice.set_Gain(int d, int v) { }
        int IDevice.WindowStyle { get; set; }
        int IDevice.get_WindowOption(int o) { return 0; }
        void IDevice.set_WindowOption(int o, int v) { }
        int IDevice.ParentWnd { get; set; }
        int IDevice.FingerWnd { get; set; }
        string IDevice.CaptionMsg { get; set; }
        string IDevice.CancelMsg { get; set; }
        string IDevice.FPForeColor { get; set; }
        string IDevice.FPBackColor { get; set; }
        int IDevice.get_DisableFingerForEnroll(int f) { return 0; }
        void IDevice.set_DisableFingerForEnroll(int f, int v) { }
        void IDevice.Adjust() { }
        void IDevice.SetProperty_WindowOption(int o, int v) { }
        int IDevice.GetProperty_WindowOption(int o) { return 0; }
        void IDevice.SetProperty_DisableFingerForEnroll(int f, int v) { }
        int IDevice.GetProperty_DisableFingerForEnroll(int f) { return 0; }
        int IDevice.CheckFinger { get { return File.Exists(ArchivoCaptura()) ? 1 : 0; } }
        int IDevice.get_EnumDeviceNameID(int i) { return 0; }
        int IDevice.get_EnumDeviceInstance(int i) { return 0; }
        string IDevice.get_EnumDeviceName(int i) { return "Sustituto"; }
        string IDevice.get_EnumDeviceDescription(int i) { return "Lector de huellas sustituto"; }
        string IDevice.get_EnumDeviceDll(int i) { return ""; }
        string IDevice.get_EnumDeviceSys(int i) { return ""; }
        int IDevice.get_EnumDeviceAutoOn(int i) { return 0; }
        int IDevice.get_EnumDeviceBrightness(int i) { return 0; }
        int IDevice.get_EnumDeviceContrast(int i) { return 0; }
        int IDevice.get_EnumDeviceGain(int i) { return 0; }
        void IDevice.WriteData(int i, int d) { }
        int IDevice.ReadData(int i) { return 0; }
        object IDevice.DeviceIoControl(int c, object b) { return null; }

        // IMatching: Verify / VerifyMatch compare against the capture or a given FIR
        int puntuacion, resultado;
        void Comparar(object a, object b) {
            var p = Decodificar(a); var q = Decodificar(b);
            if (p == null || q == null) { Fallo(0x0206, "FIR no valido"); resultado = 0; return; }
            puntuacion = Puntuacion(p, q);
            resultado = puntuacion >= 20 + 7 * 5 ? 1 : 0; Ok();
        }
        int IMatching.MatchingResult { get { return resultado; } }
        int IMatching.MatchScore { get { return puntuacion; } }
        void IMatching.Verify(object storedFIR) { Capturar(); if (error == 0) Comparar(firCapturado, storedFIR); }
        void IMatching.VerifyMatch(object processedFIR, object storedFIR) { Comparar(processedFIR, storedFIR); }
        void IMatching.CompareTwo(object processedFIR, object storedFIR) { Comparar(processedFIR, storedFIR); }
        void IMatching.FakeTest(object processedFIR, object storedFIR) { Ok(); }
        int IMatching.ExistPayload { get { return 0; } }
        string IMatching.TextEncodePayload { get { return ""; } }
        int IMatching.PayloadLength { get { return 0; } }
        object IMatching.payload { get { return null; } }
        int IMatching.MaxFingerForEnroll { get; set; }
        int IMatching.SamplesPerFinger { get; set; }
        int IMatching.DefaultTimeout { get; set; }
        int IMatching.EnrollImageQuality { get; set; }
        int IMatching.VerifyImageQuality { get; set; }
        int IMatching.IdentifyImageQuality { get; set; }
        int IMatching.SecurityLevel { get; set; }
        int IMatching.WindowStyle { get; set; }
        int IMatching.this[int nOption] { get { return 0; } set { } }
        int IMatching.ParentWnd { get; set; }
        int IMatching.FingerWnd { get; set; }
        string IMatching.CaptionMsg { get; set; }
        string IMatching.CancelMsg { get; set; }
        string IMatching.FPForeColor { get; set; }
        string IMatching.FPBackColor { get; set; }
        int IMatching.get_DisableFingerForEnroll(int f) { return 0; }
        void IMatching.set_DisableFingerForEnroll(int f, int v) { }
        void IMatching.SetProperty_WindowOption(int o, int v) { }
        int IMatching.GetProperty_WindowOption(int o) { return 0; }
        void IMatching.SetProperty_DisableFingerForEnroll(int f, int v) { }
        int IMatching.GetProperty_DisableFingerForEnroll(int f) { return 0; }
        int IMatching.HitNum { get { return 0; } }

        // IFPData: a print holds one finger (ID 1); Export keeps the points of a FIR
        double[][] exportado;
        void IFPData.Export(object FIR, int nExportType) {
            exportado = Decodificar(FIR);
            if (exportado == null) Fallo(0x0206, "FIR no valido"); else Ok();
        }
        int IFPData.TotalFingerCount { get { return exportado == null ? 0 : 1; } }
        int IFPData.this[int index] { get { return 1; } }
        object IFPData.this[int nFingerID, int nSampleNumber] {
            get { return exportado == null ? null : Encoding.ASCII.GetBytes(Texto(exportado)); }
        }
        string IFPData.TextEncodeFIR { get { return firCapturado; } }
        void IFPData.Import(int bRetVal, int nImportationType, int nType, int nTemplateType, int nDataLength, object FPData, object extraData) {
            var b = FPData as byte[];
            var p = b == null ? null : Puntos(Encoding.ASCII.GetString(b));
            if (p == null) { Fallo(0x0205, "Plantilla no valida"); return; }
            firCapturado = Codificar(p); Ok();
        }
    }
}
