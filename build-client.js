// Puts the client libraries that the trend report page links into src/, at the URLs it links.
// Kendo's js/ files are CommonJS modules: they are bundled for the browser, with "jquery" taken
// from the page's own window.jQuery.
const esbuild = require('esbuild');
const fs = require('fs');
const path = require('path');

const dataViz = 'src/App_JScript/DataViz/2016.3.914/';
const themes = 'src/App_Themes/DataViz/2016.3.914/';
const copy = (from, to) => {
    fs.mkdirSync(path.dirname(to), { recursive: true });
    fs.copyFileSync(require.resolve(from), to);
};

copy('jquery/jquery.min.js', 'src/App_JScript/jquery-1.9.1.min.js');
copy('jquery-1.12/dist/jquery.min.js', dataViz + 'jquery.min.js');
copy('jszip/dist/jszip.min.js', dataViz + 'jszip.min.js');
copy('@progress/kendo-ui/css/dataviz/kendo.dataviz.min.css', themes + 'kendo.dataviz.min.css');

const windowJQuery = {
    name: 'window-jquery',
    setup(build) {
        build.onResolve({ filter: /^jquery$/ }, () => ({ path: 'jquery', namespace: 'window-jquery' }));
        build.onLoad({ filter: /.*/, namespace: 'window-jquery' }, () => ({ contents: 'module.exports = window.jQuery;' }));
    }
};
for (const name of ['kendo.dataviz', 'kendo.all']) {
    esbuild.build({
        entryPoints: [require.resolve('@progress/kendo-ui/js/' + name + '.js')],
        outfile: dataViz + name + '.min.js',
        bundle: true,
        minify: true,
        logLevel: 'warning',
        plugins: [windowJQuery]
    }).catch(() => process.exit(1));
}
