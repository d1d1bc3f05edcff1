// The dashboard's GalraTro charts, in their plainest form, as javascripts/admin.script.js draws the
// admin home's: each chart area is filled from the page method of Admin.aspx that answers it (JSON,
// [[row, row, ...]], a row being [label, value]), as a table of bars.
(function () {
    function table(rows) {
        var html = '<table class="chart">';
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
        [['chartLastResults', 'GetGsLastTasksRunsResult'], ['chartPopularInWeek', 'GetGsTop10JobsLastWeek'],
         ['chartTasksDynamic', 'GetGsJobRunCountByDays']].forEach(function (chart) {
            var area = document.getElementById(chart[0]);
            if (!area) { return; }
            var request = new XMLHttpRequest();
            request.open('POST', '../Admin/Admin.aspx/' + chart[1]);
            request.setRequestHeader('Content-Type', 'application/json; charset=utf-8');
            request.onload = function () {
                if (request.status === 200) { area.innerHTML = table(JSON.parse(JSON.parse(request.responseText).d)[0]); }
            };
            request.send('{}');
        });
    });
})();
