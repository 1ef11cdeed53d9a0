/* Stand-in for the CAD's native geometry library DRAGEN1264 (not the real library, which is part of
 * the CAD and not to be had here). It holds only the entry point that a job calls:
 * GetIntersection, as DraOptModule.vb declares it, for the thick walls of Dra3DHelper.KabeIchi.
 * Built with gcc into libDRAGEN1264.so beside aiConv3D.dll (DRAGEN1264.targets). */

/* Intersects the line through (x1, y1) and (x2, y2) with the line through (x3, y3) and (x4, y4).
 * Writes the point to *x, *y and returns 1; parallel lines (or a line of no length) return 0 and
 * leave *x, *y alone. */
short GetIntersection(double x1, double y1, double x2, double y2,
                      double x3, double y3, double x4, double y4, double *x, double *y)
{
    double dx1 = x2 - x1, dy1 = y2 - y1;
    double dx2 = x4 - x3, dy2 = y4 - y3;
    double den = dx1 * dy2 - dy1 * dx2;
    double t;

    if (den == 0.0)
        return 0;
    t = ((x3 - x1) * dy2 - (y3 - y1) * dx2) / den;
    *x = x1 + t * dx1;
    *y = y1 + t * dy1;
    return 1;
}
