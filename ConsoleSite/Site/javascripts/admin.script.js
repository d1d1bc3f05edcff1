// The admin home's charts, in their plainest form: each of the page's methods answers JSON
// ([[row, row, ...]], a row being [label, value]), shown here as a table of bars under the
// GalraTro panel, with the free space of each fixed drive.
(function () {
    function call(method, body, done) {
        var request = new XMLHttpRequest();
        request.open('POST', 'Admin.aspx/' + method);
        request.setRequestHeader('Content-Type', 'application/json; charset=utf-8');
        request.onload = function () {
            if (request.status === 200) { done(JSON.parse(request.responseText).d); }
        };
        request.send(JSON.stringify(body || {}));
    }

    function table(title, rows) {
        var html = '<h3>' + title + '</h3><table class="chart">';
        var max = 1;
        rows.forEach(function (row) { max = Math.max(max, Number(row[row.length - 1]) || 0); });
        rows.forEach(function (row) {
            var value = Number(row[row.length - 1]) || 0;
            html += '<tr><td>' + String(row[0]).replace(/</g, '&lt;') + '</td><td>' + value + '</td>' +
                '<td><div style="background:#5c87b2;height:10px;width:' + Math.round(200 * value / max) + 'px"></div></td></tr>';
        });
        if (rows.length === 0) { html += '<tr><td>No runs yet</td></tr>'; }
        return html + '</table>';
    }

    window.addEventListener('load', function () {
        var anchor = document.querySelector('[id$="pnlGalraTro"]');
        if (!anchor) { return; }
        var charts = document.createElement('div');
        charts.id = 'adminCharts';
        anchor.parentNode.insertBefore(charts, anchor.nextSibling);
        [['GetGsLastTasksRunsResult', 'Last runs'], ['GetGsTop10JobsLastWeek', 'Most popular jobs this week'],
         ['GetGsJobRunCountByDays', 'Job runs by day']].forEach(function (chart) {
            var part = document.createElement('div');
            charts.appendChild(part);
            call(chart[0], null, function (json) { part.innerHTML = table(chart[1], JSON.parse(json)[0]); });
        });
        call('GetDriveLetters', null, function (drives) {
            drives.forEach(function (drive) {
                var part = document.createElement('div');
                charts.appendChild(part);
                call('GetFreeDiscSpace', { disc: drive }, function (json) {
                    part.innerHTML = table('Disk space (GB) on ' + drive, JSON.parse(json)[0]);
                });
            });
        });
    });
})();
