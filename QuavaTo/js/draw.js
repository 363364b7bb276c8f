// Line chart in SVG for the chart pages: series = [{label, color, data: [[x, y], ...]}],
// xLabels (optional) = the texts under the points' x positions, axis names optional.
function drawChart(series, xName, yName, xLabels) {
  var W = 640, H = 360, L = 60, B = 40, NS = 'http://www.w3.org/2000/svg';
  var x0 = Infinity, x1 = -Infinity, y0 = Infinity, y1 = -Infinity, i, j, p;
  for (i = 0; i < series.length; i++) for (j = 0; j < series[i].data.length; j++) {
    p = series[i].data[j]; x0 = Math.min(x0, p[0]); x1 = Math.max(x1, p[0]); y0 = Math.min(y0, p[1]); y1 = Math.max(y1, p[1]); }
  if (x0 == Infinity) { x0 = 0; x1 = 1; y0 = 0; y1 = 1; }
  if (x1 == x0) x1 = x0 + 1; if (y1 == y0) y1 = y0 + 1;
  var s = document.createElementNS(NS, 'svg'); s.setAttribute('width', W); s.setAttribute('height', H + 30);
  function add(n, a, t) { var e = document.createElementNS(NS, n); for (var k in a) e.setAttribute(k, a[k]); if (t != null) e.appendChild(document.createTextNode(t)); s.appendChild(e); }
  function X(v) { return L + (v - x0) * (W - L - 10) / (x1 - x0); }
  function Y(v) { return H - B - (v - y0) * (H - B - 10) / (y1 - y0); }
  add('line', { x1: L, y1: H - B, x2: W - 10, y2: H - B, stroke: '#000' });
  add('line', { x1: L, y1: 10, x2: L, y2: H - B, stroke: '#000' });
  add('text', { x: 2, y: Y(y1) + 4, 'font-size': 11 }, Math.round(y1 * 100) / 100);
  add('text', { x: 2, y: Y(y0) + 4, 'font-size': 11 }, Math.round(y0 * 100) / 100);
  if (xLabels) {
    for (j = 0; j < xLabels.length && series.length; j++) if (series[0].data[j]) add('text', { x: X(series[0].data[j][0]) - 6, y: H - B + 14, 'font-size': 10 }, xLabels[j]);
  } else { add('text', { x: L, y: H - B + 14, 'font-size': 11 }, Math.round(x0 * 100) / 100); add('text', { x: W - 40, y: H - B + 14, 'font-size': 11 }, Math.round(x1 * 100) / 100); }
  if (xName) add('text', { x: W / 2, y: H - 8, 'font-size': 12 }, xName);
  if (yName) add('text', { x: 2, y: H / 2, 'font-size': 12 }, yName);
  for (i = 0; i < series.length; i++) {
    var pts = [];
    for (j = 0; j < series[i].data.length; j++) pts.push(X(series[i].data[j][0]) + ',' + Y(series[i].data[j][1]));
    add('polyline', { points: pts.join(' '), fill: 'none', stroke: series[i].color || '#000', 'stroke-width': 2 });
    add('rect', { x: L + i * 140, y: H + 10, width: 12, height: 12, fill: series[i].color || '#000' });
    add('text', { x: L + i * 140 + 16, y: H + 21, 'font-size': 12 }, series[i].label);
  }
  document.body.appendChild(s);
}
// the chart templates hold their series as an object of named entries: { 'name': {...}, ... }
function toSeries(datasets) { var r = []; for (var k in datasets) r.push(datasets[k]); return r; }
