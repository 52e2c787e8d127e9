// Client functions of the Admin pages.

// Page object; each page adds its ValidateForm and ValidateRequired
function ew_Page(name) {
	this.Name = name;
}

// Goes to the sort URL of a column header
function ew_Sort(e, url, type) {
	window.location.href = url;
}

// Class that the row's table names in its attribute attr
function ew_RowClass(row, attr) {
	return row.parentNode.parentNode.getAttribute(attr);
}

function ew_MouseOver(e, row) {
	row.classList.add(ew_RowClass(row, "data-rowhighlightclass"));
}

function ew_MouseOut(e, row) {
	row.classList.remove(ew_RowClass(row, "data-rowhighlightclass"));
}

// Selects the row clicked, clearing the row selected before
function ew_Click(e, row) {
	var cls = ew_RowClass(row, "data-rowselectclass");
	var rows = row.parentNode.rows;
	for (var i = 0; i < rows.length; i++)
		if (rows[i] != row) rows[i].classList.remove(cls);
	row.classList.toggle(cls);
}
