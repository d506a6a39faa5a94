/* STAND-IN for the optimizer engine VIP10.DLL (entry RALBEVOfort); it is not an optimizer.
 * It reads the .INP written by GenRALBEVOInp, keeps anchored modules where they are, packs the
 * movable ones around them in rows, and writes the .PLT that LoadOptimalLayout reads and a .OUT
 * text report. Cost and area are computed in Single arithmetic in the order OBJCAL and AreaP use.
 * Build: gcc -shared -fPIC -O2 -ffp-contract=off -o libvip10.so vip10.c -lm */
#define _GNU_SOURCE
#include <locale.h>
#include <math.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

#define MX 502
static int n, iobj, seed, fnc, sym, nbounds, nsets, nblk, ndisc[41];
static float w, encl, px, py, v[MX], dat[MX][19], pad[MX][5], cost[MX][MX], disc[41][51], blk[51][5];
static float L[MX], W[MX], lx[MX], ly[MX], cx[MX], cy[MX];
static char title[256];

/* Reads one line into v. Write puts "." and commas; Print (locale) lines may have a decimal comma. */
static char *s;
static int line(FILE *f, int max, int print) {
    static size_t cap;
    char *p, *e; int k = 0;
    if (getline(&s, &cap, f) < 0) return -1;
    for (p = s; print && *p; p++) if (*p == ',') *p = '.';
    for (p = s; k < max; p = e) {
        while (*p == ' ' || *p == ',' || *p == '\t') p++;
        v[k] = (float)strtod(p, &e);
        if (e == p) break;
        k++;
    }
    return k;
}

static int readinp(const char *path) {
    FILE *f = fopen(path, "r");
    int i, j, k;
    if (!f) return 0;
    if (line(f, 0, 0) < 0) return fclose(f), 0;
    snprintf(title, sizeof title, "%.*s", (int)strcspn(s, "\r\n"), s);
    line(f, 1, 1); n = v[0];
    if (n < 1 || n > MX - 1) return fclose(f), 0;
    line(f, 1, 1); iobj = v[0];
    line(f, 1, 1); seed = v[0];
    line(f, 1, 1); fnc = v[0];
    line(f, 1, 1); w = v[0];
    line(f, 1, 1); encl = v[0];
    for (i = 1; i <= n; i++) {
        line(f, 5, 0); for (k = 1; k <= 4; k++) pad[i][k] = v[k];
        line(f, 18, 0); for (k = 0; k < 18; k++) dat[i][k] = v[k];
    }
    line(f, 1, 1); sym = v[0];
    for (i = 1; i <= n; i++) { line(f, n, 0); for (j = 1; j <= n; j++) cost[i][j] = v[j - 1]; }
    line(f, 1, 1); nbounds = v[0];
    for (i = 1; i <= nbounds; i++) line(f, 3, 0);
    line(f, 1, 1); nsets = v[0] > 40 ? 40 : v[0];
    for (i = 1; i <= nsets; i++) {
        line(f, 2, 0); ndisc[i] = v[1] > 50 ? 50 : v[1];
        line(f, ndisc[i], 0); for (j = 1; j <= ndisc[i]; j++) disc[i][j] = v[j - 1];
    }
    line(f, 3, 1); nblk = v[0] > 50 ? 50 : v[0]; px = v[1]; py = v[2];
    for (i = 1; i <= nblk; i++) { line(f, 4, 0); for (k = 1; k <= 4; k++) blk[i][k] = v[k - 1]; }
    fclose(f);
    return 1;
}

/* Sizes: hard and anchored modules keep length x width; a soft one gets its area at the aspect
 * ratio (width / length) nearest 1 in its set or bounds. Padding is added to the outer size. */
static void sizes(void) {
    int i, j, s;
    for (i = 1; i <= n; i++) {
        float r = 1;
        L[i] = dat[i][3]; W[i] = dat[i][4];
        if (dat[i][16] != 0 && dat[i][17] == 0) {
            s = dat[i][12];
            if (s > 0 && s <= nsets) {
                for (j = 1, r = disc[s][1]; j <= ndisc[s]; j++)
                    if (disc[s][j] > 0 && fabs(log(disc[s][j])) < fabs(log(r))) r = disc[s][j];
            } else r = r < dat[i][10] ? dat[i][10] : r > dat[i][11] ? dat[i][11] : r;
            L[i] = sqrtf(dat[i][9] / r); W[i] = dat[i][9] / L[i];
        }
        L[i] += pad[i][1] + pad[i][3]; W[i] += pad[i][2] + pad[i][4];
    }
}

/* The anchored module that a movable one of size l x h at (x, y) would overlap, or 0. */
static int hit(float x, float y, float l, float h) {
    int j;
    for (j = 1; j <= n; j++)
        if (dat[j][17] > 0 && x < lx[j] + L[j] && lx[j] < x + l && y < ly[j] + W[j] && ly[j] < y + h) return j;
    return 0;
}

/* Rows from the boundary's corner, else the anchors' lowest corner, else the designated point. */
static void place(void) {
    float x0 = px, y0 = py, lim = 0, area = 0, x, y, top, xr = -1e30f;
    int i, j, anchors = 0;
    for (i = 1; i <= n; i++) {
        area += L[i] * W[i];
        if (dat[i][17] > 0) {
            lx[i] = dat[i][1] - pad[i][3]; ly[i] = dat[i][2] - pad[i][4];
            if (!anchors++ || lx[i] < x0) x0 = lx[i];
            if (anchors == 1 || ly[i] < y0) y0 = ly[i];
        } else if (L[i] > lim) lim = L[i];
    }
    for (i = 1; i <= nblk; i++) {
        if (i == 1 || blk[i][1] < x0) x0 = blk[i][1];
        if (i == 1 || blk[i][2] < y0) y0 = blk[i][2];
        if (blk[i][1] + blk[i][3] > xr) xr = blk[i][1] + blk[i][3];
    }
    if (nblk && xr - x0 > lim) lim = xr - x0;
    if (!nblk && sqrtf(area / (encl > 0 ? encl : 1)) > lim) lim = sqrtf(area / (encl > 0 ? encl : 1));
    x = x0; y = top = y0;
    for (i = 1; i <= n; i++) {
        if (dat[i][17] > 0) continue;
        for (;;) {
            if (top > y && x + L[i] > x0 + lim) { x = x0; y = top; continue; }
            if (!(j = hit(x, y, L[i], W[i]))) break;
            x = lx[j] + L[j];
        }
        lx[i] = x; ly[i] = y; x += L[i];
        if (y + W[i] > top) top = y + W[i];
    }
    for (i = 1; i <= n; i++) { cx[i] = lx[i] + L[i] / 2; cy[i] = ly[i] + W[i] / 2; }
}

/* OBJCAL without pick/drop points: each pair I < J once, both directions unless symmetric. */
static float objcal(void) {
    float obj = 0, dx, dy, d = 0, fc;
    int i, j;
    for (i = 1; i <= n - 1; i++)
        for (j = i + 1; j <= n; j++) {
            dx = fabsf(cx[i] - cx[j]); dy = fabsf(cy[i] - cy[j]);
            if (iobj == 1) d = dx + dy;
            if (iobj == 2) d = (float)sqrt(dx * dx + dy * dy);
            if (iobj == 3) d = dx * dx + dy * dy;
            fc = d * cost[i][j];
            if (sym != 1) fc = fc + d * cost[j][i];
            obj = obj + fc;
        }
    return obj;
}

/* AreaP: the bounding rectangle of the outer module rectangles. */
static float areap(float *xmn, float *ymn, float *xmx, float *ymx) {
    int i;
    *xmn = *ymn = 1e30f; *xmx = *ymx = -1e30f;
    for (i = 1; i <= n; i++) {
        if (cx[i] - L[i] / 2 < *xmn) *xmn = cx[i] - L[i] / 2;
        if (cy[i] - W[i] / 2 < *ymn) *ymn = cy[i] - W[i] / 2;
        if (cx[i] + L[i] / 2 > *xmx) *xmx = cx[i] + L[i] / 2;
        if (cy[i] + W[i] / 2 > *ymx) *ymx = cy[i] + W[i] / 2;
    }
    return fabsf(*xmx - *xmn) * fabsf(*ymx - *ymn);
}

/* Movable modules not wholly covered by the boundary blocks. */
static int outside(void) {
    int i, k, nv = 0;
    for (i = 1; i <= n; i++) {
        double c = 0, ox, oy;
        if (dat[i][17] > 0) continue;
        for (k = 1; k <= nblk; k++) {
            ox = fmin(lx[i] + L[i], blk[k][1] + blk[k][3]) - fmax(lx[i], blk[k][1]);
            oy = fmin(ly[i] + W[i], blk[k][2] + blk[k][4]) - fmax(ly[i], blk[k][2]);
            if (ox > 0 && oy > 0) c += ox * oy;
        }
        if (c < 0.9999 * L[i] * W[i]) nv++;
    }
    return nv;
}

void RALBEVOfort(const char *arr) {
    char inp[260], pre[260], fn[270], *p;
    float obj, objw, area, xmn, ymn, xmx, ymx;
    int i, nv;
    FILE *f;
    locale_t c = newlocale(LC_ALL_MASK, "C", 0), old = uselocale(c);
    memcpy(inp, arr, 256); inp[256] = 0;
    for (p = inp; *p; p++) if (*p == '\\') *p = '/';
    strcpy(pre, inp);
    if ((p = strrchr(pre, '.')) && !strchr(p, '/')) *p = 0;
    if (!readinp(inp)) goto done;
    sizes(); place();
    obj = objcal();
    area = areap(&xmn, &ymn, &xmx, &ymx);
    objw = obj + area * w;
    nv = outside();
    snprintf(fn, sizeof fn, "%s.PLT", pre);
    if (!(f = fopen(fn, "w"))) goto done;
    /* Functions 1-2 are without, 3-4 with the area weight (OBJCAL counts pairs by the symmetry flag). */
    fprintf(f, "PLOT\n%.9g,%.9g,%.9g,%.9g\n%.9g\n%d\n", obj, obj, objw, objw, area, seed);
    if (nblk) fprintf(f, "%d\n", nv);
    for (i = 1; i <= n; i++) fprintf(f, "%d,%.9g,%.9g\n", i, L[i], W[i]);
    for (i = 1; i <= n; i++) fprintf(f, "%d,%.9g,%.9g\n", i, cx[i], cy[i]);
    fprintf(f, "0\n");
    fclose(f);
    snprintf(fn, sizeof fn, "%s.OUT", pre);
    if (!(f = fopen(fn, "w"))) goto done;
    fprintf(f, "VIP10 STAND-IN: not the optimizer engine. Movable modules are packed in rows, anchored ones kept.\n\n"
               "%s\n\nModules: %d   Distance norm: %d   Cost function: %d   Area weight: %g\n"
               "Cost: %.4f   Objective: %.4f\nEnclosing rectangle: %.4f x %.4f from (%.4f, %.4f), area %.4f\n",
            title, n, iobj, fnc, w, obj, objw, xmx - xmn, ymx - ymn, xmn, ymn, area);
    if (nblk) fprintf(f, "Movable modules outside the boundary: %d\n", nv);
    fprintf(f, "\nModule  Type  Placement     Length      Width   X centre   Y centre\n");
    for (i = 1; i <= n; i++)
        fprintf(f, "%6d  %-4s  %-9s %10.4f %10.4f %10.4f %10.4f\n", i, dat[i][16] != 0 ? "Soft" : "Hard",
                dat[i][17] > 0 ? "Anchored" : "Movable", L[i], W[i], cx[i], cy[i]);
    fprintf(f, "\nLengths and widths include padding. Not honoured by this stand-in: the seed (%d), "
               "%d distance bound(s), pick-up/drop-off points, the enclosure aspect ratio (%g) beyond the row length, "
               "and placing modules inside the boundary.\n", seed, nbounds, encl);
    fclose(f);
done:
    uselocale(old); freelocale(c);
}
